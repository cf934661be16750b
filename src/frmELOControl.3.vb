' Maintains per-user Elo log CSV files in the InitialSingle folder: it checks that each log's rows
' run in ascending date/time order, re-sorts logs that are out of order, merges new match files
' from the Initial folder into those logs, and searches the logs for a player. The order checks in
' cmdChronoSingle_Click, CheckEloChrono and cmdAppendNew_Click all pass an out-of-order file to
' SortEloFile, which rewrites it through a temporary ".txt" file. cmdAppendNew_Click relies on
' CheckIfTIDalreadyExist so the same match file is not appended twice. It backs up each existing
' log before the first append, then runs the sort check and EloRebuildCorrect for each merged
' user. Every reader treats the first line as a header, and a blank line or the end of file as the
' end of data. In each method with an error handler, errors go to ErrorNotice and execution
' resumes at the following statement.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class frmELOControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the order of one user's log, named in txtEloUser. The name is matched
    ''' case-insensitively against the part of each CSV file name before the first underscore, and
    ''' only the first matching file is examined before the loop ends.
    ''' </summary>
    Private Sub cmdChronoSingle_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdChronoSingle.Click
        Dim Found As Boolean
        Dim ComparedDate As Long
        Dim Players() As String
        Dim EloUser, EloFileName, LookUser As String
        Dim TextLine As String
        Dim strReader As System.IO.StreamReader
        ' Moving focus and calling DoEvents lets pending UI messages be processed before the file
        ' scan starts.
        panFocus.Focus()
        System.Windows.Forms.Application.DoEvents()
        On Error GoTo ErrorHandler
        If Trim(txtEloUser.Text) = "" Then
            RC = MsgBox("Enter user name in the text box")
            Exit Sub
        End If
        LookUser = UCase(txtEloUser.Text)
        Found = False
        Dim EloLogPosi As Short
        Dim Dos6 As New DirectoryInfo(InitialSingle)
        Dim Filed6() As FileInfo = Dos6.GetFiles
        For Each File As FileInfo In Filed6
            If InStr(UCase(File.Name), ".CSV") = 0 Then
                Continue For
            End If
            ' For "Bob_EloLog.csv" the underscore is at position 4, so EloLogPosi is 3 and EloUser
            ' is "Bob".
            EloLogPosi = InStr(File.Name, "_") - 1
            EloUser = Mid(File.Name, 1, EloLogPosi)
            If UCase(EloUser) = LookUser Then
                ComparedDate = 0
                labLooping.Text = "Chrono on  " & EloUser
                System.Windows.Forms.Application.DoEvents()
                EloFileName = EloUser & "_EloLog.csv"
                ' The reader opens the standard log name built from the user, not the matched file
                ' name itself.
                strReader = New System.IO.StreamReader(InitialSingle & "\" & EloFileName)
                TextLine = strReader.ReadLine
                ' Loop Until 1 = 2 never becomes true, so the loop ends only through Exit Do.
                Do
                    TextLine = strReader.ReadLine
                    If TextLine Is Nothing Or Trim(TextLine) = "" Then ' end of file reached or not data on that line, get out of here
                        Exit Do
                    Else
                        Players = Split(TextLine, ",", , CompareMethod.Binary)
                        If ComparedDate = 0 Then
                            ' The last four characters of the first field are dropped before Val,
                            ' so for "12345678" the value compared is 1234. The first data row
                            ' seeds ComparedDate.
                            ComparedDate = Val(Mid(Players(0), 1, Len(Players(0)) - 4))
                        End If
                        ' A value smaller than the previous row's means the log is out of order.
                        ' The reader is closed first so SortEloFile can delete and replace the
                        ' file.
                        If Val(Mid(Players(0), 1, Len(Players(0)) - 4)) < ComparedDate Then
                            strReader.Close()
                            Found = True
                            lstReporting.Items.Add(EloUser & " needs Chrono correction.")
                            ' Cancel leaves the file unsorted, but it is still listed and Found
                            ' stays True, so the "ok" message is not shown.
                            RC = MsgBox("Sort correction needed on " & EloUser & ". Continue?", MsgBoxStyle.OkCancel)
                            If RC = MsgBoxResult.Cancel Then
                                Exit Do
                            End If
                            SortEloFile(EloFileName)
                            RC = MsgBox("Correction made")
                            Exit Do
                        Else
                            ComparedDate = Val(Mid(Players(0), 1, Len(Players(0)) - 4))
                        End If
                    End If
                Loop Until 1 = 2
                strReader.Close()
                Exit For
            End If
        Next

        ' strReader stays Nothing when no file name matched, which is how a missing log is
        ' detected.
        If strReader Is Nothing Then
            lstReporting.Items.Add("No Elo log found for " & Trim(txtEloUser.Text) & ".")
            Exit Sub
        End If
        strReader.Close()
        If Found = False Then
            lstReporting.Items.Add(EloUser & "'s Chrono is ok.")
        End If
        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    Private Sub cmdChrono_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdChrono.Click
        panFocus.Focus()
        System.Windows.Forms.Application.DoEvents()
        CheckEloChrono()

    End Sub

    ''' <summary>
    ''' Runs the same order check as cmdChronoSingle_Click, but over every file in InitialSingle,
    ''' with no CSV filter and no confirmation. Each out-of-order file is sorted at once and listed
    ''' in lstReporting, which is cleared first.
    ''' </summary>
    Private Sub CheckEloChrono()
        Dim ComparedDate As Long
        Dim Players() As String
        Dim TextLine As String
        Dim Found As Boolean
        On Error GoTo ErrorHandler
        lstReporting.Items.Clear()
        Found = False
        Dim Dos6 As New DirectoryInfo(InitialSingle)
        Dim Filed6() As FileInfo = Dos6.GetFiles
        For Each File As FileInfo In Filed6
            labLooping.Text = "Checking and correcting Chrono on " & File.Name
            System.Windows.Forms.Application.DoEvents()
            ' Reset for each file so the first data row of every file starts its own comparison.
            ComparedDate = 0
            Dim strReader As New System.IO.StreamReader(InitialSingle & "\" & File.Name)
            TextLine = strReader.ReadLine
            Do
                TextLine = strReader.ReadLine
                If TextLine Is Nothing Or Trim(TextLine) = "" Then 'get out of here
                    Exit Do
                Else
                    Players = Split(TextLine, ",", , CompareMethod.Binary)
                    If ComparedDate = 0 Then
                        ComparedDate = Val(Mid(Players(0), 1, Len(Players(0)) - 4))
                    End If
                    If Val(Mid(Players(0), 1, Len(Players(0)) - 4)) < ComparedDate Then
                        Found = True
                        lstReporting.Items.Add("Chrono corrected on " & File.Name)
                        strReader.Close()
                        SortEloFile(File.Name)
                        Exit Do
                    Else
                        ComparedDate = Val(Mid(Players(0), 1, Len(Players(0)) - 4))
                    End If
                End If
            Loop Until 1 = 2
            strReader.Close()
        Next
        labLooping.Text = ""
        If Found = False Then
            lstReporting.Items.Add("No chrono correction required")
        End If
        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Rewrites one log in InitialSingle sorted by date/time and keeps the header as the first
    ''' line. Rows go into a two-column DataTable and are ordered through a DataView. They are
    ''' written to TheFile plus ".txt", and that file then replaces the original.
    ''' </summary>
    Private Sub SortEloFile(ByVal TheFile As String)
        'Place Records according to date
        Dim TextLine, Comparedate, FirstLine As String
        Dim Players() As String
        Dim sFile As String
        Dim WriteFailed As Boolean
        Dim myDataView As DataView
        On Error GoTo ErrorHandler
        Comparedate = ""
        'Create datatable to sort in
        Dim EloView As New DataTable
        EloView.Columns.Add("Time", GetType(String))
        EloView.Columns.Add("rest", GetType(String))

        Dim strReader As New System.IO.StreamReader(InitialSingle & "\" & TheFile)
        TextLine = strReader.ReadLine
        FirstLine = TextLine
        Do
            TextLine = strReader.ReadLine
            If TextLine Is Nothing Or Trim(TextLine) = "" Then 'end of file
                Exit Do
            Else
                Players = Split(TextLine, ",", , CompareMethod.Binary)
                ' A row with an empty first field gets the previous row's time. Such a line begins
                ' with a comma, so prepending the time restores a complete line. On the first data
                ' row there is no previous time, and the line is kept as it is.
                If Trim(Players(0)) = "" Then
                    RC = MsgBox("Will correct missing time in " & InitialSingle & "\" & TheFile & vbCrLf & TextLine)
                    lstReporting.Items.Add("Fixed missing time in " & InitialSingle & "\" & TheFile & ".")
                    If Comparedate <> "" Then
                        Players(0) = Comparedate
                        TextLine = Players(0) & TextLine
                    End If
                End If
                ' Comparedate carries the last time seen, so a later row with a missing time can
                ' reuse it.
                Comparedate = Players(0)
                ' The first field is split so the row can be rebuilt by concatenation. With
                ' "12345678", Time is "1234" and rest starts at position 5, giving "5678,...". For
                ' an empty first field, Math.Max keeps the length at 0 and the start at 1, so Time
                ' is "" and rest is the whole line.
                EloView.Rows.Add({Mid(Players(0), 1, Math.Max(Len(Players(0)) - 4, 0)), Mid(TextLine, Math.Max(Len(Players(0)) - 3, 1))})       'To allow myDataView.sort to works... need to have a time component
            End If
        Loop

        myDataView = New DataView(EloView)
        ' Time is a String column, so the sort compares text, not numbers.
        myDataView.Sort = "Time ASC"


        sFile = InitialSingle & "\" & TheFile
        WriteFailed = False
        ' The sorted rows go to a separate ".txt" file so the original stays intact until the
        ' whole copy has been written.
        Using WriteFile = System.IO.File.CreateText(sFile & ".txt")
            WriteFile.WriteLine(FirstLine)

            For Each rowFromView As DataRowView In myDataView
                ' Joining Time and rest gives back the original line, with any missing time filled
                ' in.
                WriteFile.WriteLine(rowFromView("Time") & rowFromView("Rest"))
            Next

            WriteFile.Close()
        End Using
        myDataView.Dispose()
        EloView.Dispose()
        strReader.Close()
        ' The error handler sets WriteFailed on any error in this method. On failure the original
        ' is kept and the ".txt" file is left beside it.
        If WriteFailed Then Exit Sub
        ' The original is deleted first so the sorted copy can be renamed to its name.
        Kill(InitialSingle & "\" & TheFile)
        My.Computer.FileSystem.RenameFile(InitialSingle & "\" & TheFile & ".txt", TheFile)
        Exit Sub

ErrorHandler:
        WriteFailed = True
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub


    ''' <summary>
    ''' Merges match files from the Initial folder into per-user logs in InitialSingle, then
    ''' re-sorts and rebuilds each merged user's log. It will not run unless InitialSingle\backup is
    ''' empty, because each existing log is copied there before its first append.
    ''' </summary>
    Private Sub cmdAppendNew_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAppendNew.Click
        'This sub assume "Single" ELO user only.
        Dim Login(200), AllLogin(2000) As String
        Dim SingleLogPosi, SecondPosi As Short
        Dim EloUser As String
        Dim TextLine As String
        Dim NewUser, TIDalreadyPresent As Boolean
        Dim AlreadyListed, AlreadyCopied As Boolean
        Dim Logged, AllLogged As Short
        Dim I, K As Short
        Dim Players() As String
        Dim ComparedDate As Long
        On Error GoTo ErrorHandler
        panFocus.Focus()
        System.Windows.Forms.Application.DoEvents()

        Dim DosEloBack As New DirectoryInfo(InitialSingle & "\backup")
        Dim FiledEloBack() As FileInfo = DosEloBack.GetFiles
        If FiledEloBack.Count > 0 Then
            RC = MsgBox("You must empty the backup directory first.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        lstReporting.Items.Clear()

        Logged = 0
        AllLogged = 0
        NewUser = False
        TIDalreadyPresent = False
        Dim DosELO As New DirectoryInfo(Initial)
        Dim FiledELO() As FileInfo = DosELO.GetFiles
        If FiledELO.Count = 0 Then
            RC = MsgBox("No file to compile in " & Initial, MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        For Each ELOFile As FileInfo In FiledELO
            labLooping.Text = "Appending " & ELOFile.Name
            System.Windows.Forms.Application.DoEvents()
            TIDalreadyPresent = False
            If InStr(UCase(ELOFile.Name), UCase("INGENLAB")) <> 0 Then     ' This is not an Elo file                    ' Work only on ELO file
                Continue For
            End If
            ' The user name lies between the first and second underscores. In "x_Bob_1.csv" the
            ' first underscore is at 2, so SingleLogPosi is 3, the second is found at 6, and
            ' Mid(name, 3, 3) gives "Bob". Without a second underscore the file is only labelled
            ' Anonymous and is not read.
            SingleLogPosi = InStr(ELOFile.Name, "_") + 1
            SecondPosi = InStr(SingleLogPosi + 1, ELOFile.Name, "_")
            If SecondPosi = 0 Then
                EloUser = "Anonymous"
            Else
                EloUser = Mid(ELOFile.Name, SingleLogPosi, SecondPosi - SingleLogPosi)
                ' NewUser marks that no data line of this file has been read yet, and it is set
                ' False after the first one. The setup below therefore runs once per file.
                NewUser = True  ' Always true when save file
                Dim strReader As New System.IO.StreamReader(Initial & "\" & ELOFile.Name)
                TextLine = strReader.ReadLine
                Do
                    TextLine = strReader.ReadLine
                    If TextLine Is Nothing Or Trim(TextLine) = "" Then 'get out of here
                        ' A file whose first data line is blank or missing holds no matches, so it
                        ' is deleted from Initial.
                        If NewUser = True Then
                            strReader.Close()
                            lstReporting.Items.Add(ELOFile.Name & " is empty and has been deleted.")
                            Kill(Initial & "\" & ELOFile.Name)
                            Exit Do
                        Else
                            strReader.Close()
                            Exit Do
                        End If
                    Else
                        If NewUser = True Then
                            'Lets check if this player already have an elo log compile... If not =>Create one...
                            'If already existed, check if already compiled to avoid double compile if by mistake.
                            AlreadyListed = False
                            For K = 1 To AllLogged
                                If AllLogin(K) = EloUser Then
                                    AlreadyListed = True
                                    Exit For
                                End If
                            Next K
                            If AlreadyListed = False Then
                                AllLogged = AllLogged + 1
                                AllLogin(AllLogged) = EloUser
                            End If
                            ' A user without a log gets a new one holding only the header row, so
                            ' the TID check below finds nothing in it.
                            If Not System.IO.File.Exists(InitialSingle & "\" & EloUser & "_EloLog.csv") Then
                                lstReporting.Items.Add("New user created :" & EloUser)
                                Dim FirstValue As String
                                FirstValue = "MatchDate/time,Match,Winner Name,Winner Alias,Elo-R,City,State,Cell,Email,Loser Name,Loser Alias,Elor-R,City,State,Cell,Email,Winner Games Won,Loser Games Won,Game,Hall,Event Name,Event Date,TID,,"
                                Using WriteFile = System.IO.File.CreateText(InitialSingle & "\" & EloUser & "_EloLog.csv")
                                    WriteFile.WriteLine(FirstValue)
                                End Using
                                Logged = Logged + 1
                                Login(Logged) = EloUser
                            Else
                                AlreadyCopied = False
                                For K = 1 To Logged            'Lets check if this player already have an elo log compiled... If not =>Create one...
                                    If EloUser = Login(K) Then
                                        AlreadyCopied = True
                                        Exit For
                                    End If
                                Next K
                                ' An existing log is copied to backup only the first time its user
                                ' is seen in this run, so the backup holds the log as it was
                                ' before this run's appends.
                                If AlreadyCopied = False Then
                                    FileCopy(InitialSingle & "\" & EloUser & "_EloLog.csv", InitialSingle & "\backup\" & EloUser & "_EloLog.csv")
                                    Logged = Logged + 1
                                    Login(Logged) = EloUser
                                End If
                            End If
                        End If
                        NewUser = False     'Because of the way the if and Loop is done.
                        ' Only the first data line's TID (field 22) is checked. If the user's log
                        ' already has it, the whole file is skipped; otherwise every line of the
                        ' file is appended without further checks.
                        If TIDalreadyPresent = False Then
                            Players = Split(TextLine, ",", , CompareMethod.Binary)
                            If CheckIfTIDalreadyExist(InitialSingle & "\" & EloUser & "_EloLog.csv", Players(22)) = True Then
                                lstReporting.Items.Add("Skip TID " & Players(22) & " /Already exist in " & EloUser)
                                strReader.Close()
                                Exit Do
                            Else
                                TIDalreadyPresent = True
                            End If
                        End If
                        ' Each line reopens the log in append mode, so the lines land after the
                        ' existing rows in the order they appear in the file.
                        Using WriteFile = System.IO.File.AppendText(InitialSingle & "\" & EloUser & "_EloLog.csv")
                            WriteFile.WriteLine(TextLine)
                        End Using
                    End If
                Loop Until 1 = 2
            End If
        Next

        ' Unlike the other checks, this one applies Val to the whole first field without dropping
        ' its last four characters. It sorts any log whose values decrease.
        ComparedDate = 0
        For I = 1 To AllLogged
            labLooping.Text = "Chrono on  " & AllLogin(I)
            System.Windows.Forms.Application.DoEvents()
            ComparedDate = 0
            Dim EloFileName As String
            EloFileName = AllLogin(I) & "_EloLog.csv"
            Dim strReader As New System.IO.StreamReader(InitialSingle & "\" & EloFileName)
            TextLine = strReader.ReadLine
            Do
                TextLine = strReader.ReadLine
                If TextLine Is Nothing Or Trim(TextLine) = "" Then 'get out of here
                    Exit Do
                Else
                    Players = Split(TextLine, ",", , CompareMethod.Binary)
                    If ComparedDate = 0 Then
                        ComparedDate = Val(Players(0))
                    End If
                    If Val(Players(0)) < ComparedDate Then
                        strReader.Close()
                        SortEloFile(EloFileName)
                        Exit Do
                    Else
                        ComparedDate = Val(Players(0))
                    End If
                End If
            Loop Until 1 = 2
            strReader.Close()
        Next

        ' txtEloUser is set to each merged user before EloRebuildCorrect runs.
        ' EloLogNeedCorrection is reset each time so the previous user's result is not carried
        ' over. The call with False is made only when the call with True left the flag True.
        For I = 1 To AllLogged
            System.Windows.Forms.Application.DoEvents()
            txtEloUser.Text = AllLogin(I)
            EloLogNeedCorrection = False
            EloRebuildCorrect(True)
            If EloLogNeedCorrection = True Then
                lstReporting.Items.Add("Correction on : " & AllLogin(I))
                EloRebuildCorrect(False)
            End If
        Next I
        RC = MsgBox("Compilation completed.")
        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Returns True when a data row of TheFile has field 22 exactly equal to TheTID,
    ''' case-sensitively. It returns False when the end of file or a blank line is reached first.
    ''' </summary>
    Private Function CheckIfTIDalreadyExist(ByVal TheFile As String, ByVal TheTID As String) As Boolean
        Dim TextLine As String
        Dim ProposedPlayer() As String
        On Error GoTo ErrorHandler
        Dim strReader As New System.IO.StreamReader(TheFile) 'ELoFile as "EloUser_EloLog.csv)
        TextLine = strReader.ReadLine
        Do While True
            TextLine = strReader.ReadLine
            If TextLine Is Nothing Or Trim(TextLine) = "" Then 'end of file
                strReader.Close()
                Return False
            End If
            ProposedPlayer = Split(TextLine, ",", , CompareMethod.Binary)
            If ProposedPlayer(22) = TheTID Then
                strReader.Close()
                Return True
            End If
        Loop
        strReader.Close()
        Return False
        Exit Function

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Function

    Private Sub cmdFindEloPlayer_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdFindEloPlayer.Click
        panFocus.Focus()
        System.Windows.Forms.Application.DoEvents()
        FindEloPlayers()
    End Sub

    ''' <summary>
    ''' Searches every log in InitialSingle for txtPlayers as winner name (field 2) or loser name
    ''' (field 9), case-insensitively. Each file stops at its first matching row, which is passed to
    ''' EloCompile with the alias and file name. FoundPosition therefore counts files, not matches.
    ''' </summary>
    Private Sub FindEloPlayers()
        Dim TextLine As String
        Dim Players() As String
        Dim ToDisplay As String
        Dim FoundPosition As Short
        Dim LookPlayer As String
        Dim WriteFile As IO.StreamWriter
        On Error GoTo ErrorHandler
        ' PRAH is cleared so that only text added during this search decides whether a page is
        ' shown.
        PRAH = ""
        ToDisplay = GamePath & HTMLPath & "temp.html"
        WriteFile = System.IO.File.CreateText(ToDisplay)
        FoundPosition = 0
        LookPlayer = UCase(Trim(txtPlayers.Text))

        Dim DosEloLog As New DirectoryInfo(InitialSingle)
        Dim FiledEloLog() As FileInfo = DosEloLog.GetFiles
        For Each file As FileInfo In FiledEloLog
            Dim strReader As New System.IO.StreamReader(InitialSingle & "\" & file.Name)
            TextLine = strReader.ReadLine
            Do
                TextLine = strReader.ReadLine
                If TextLine Is Nothing Or Trim(TextLine) = "" Then 'get out of here
                    Exit Do
                Else
                    Players = Split(TextLine, ",", , CompareMethod.Binary)
                    If UCase(Players(2)) = LookPlayer Or UCase(Players(9)) = LookPlayer Then
                        FoundPosition = FoundPosition + 1
                        If UCase(Players(2)) = LookPlayer Then
                            EloCompile(Players(2), Players(3), file.Name)
                            Exit Do
                        ElseIf UCase(Players(9)) = LookPlayer Then
                            EloCompile(Players(9), Players(10), file.Name)
                            Exit Do
                        Else
                            Exit Do
                        End If
                    End If
                End If
            Loop Until 1 = 2
            strReader.Close()
        Next

        ' When PRAH has content, the HTML is closed, written to temp.html and opened with
        ' RunShellExecute. Otherwise only the file count is shown, and temp.html is left empty.
        If PRAH <> "" Then
            PRAH &= "</BODY></HTML>"
            WriteFile.WriteLine(PRAH)
            WriteFile.Close()
            RunShellExecute("open", ToDisplay, 0&, 0&, 1)
        Else
            RC = MsgBox("Found " & LookPlayer & " in " & FoundPosition & " Pool hall(s)")
        End If
        WriteFile.Close()
        Exit Sub

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

End Class
