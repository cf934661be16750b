' Merges and cleans the Elo log, and builds the weekly ratings-submission email text from the
' outgoing folder. CleanCut joins every .csv in the Elo folder into one combined log, drops blank,
' malformed and out-of-range rows plus exact duplicates, and writes a cleaned copy to the output
' folder. CreateSubmission and the Button2 handler both start from the single ING_FR_*.zip in the
' outgoing folder and write mailout\emaillink.txt. CreateSubmission extracts the zip through
' BGunzip into an empty temp folder and merges the CSVs; the handler path only lists the entries.
' The form handlers place the form and keep the drive, directory and file lists in step, held back
' by the shared Loading flag until loading ends.
Imports System.Text
Imports System.Reflection
Imports System.IO
Imports System.ComponentModel

Partial Public Class frmELOControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first line of the combined log is treated as the header and is never checked or sorted.
    ''' Every later line must split into exactly 25 comma fields. Its first field must have at least
    ''' 5 characters and a numeric part of 5000 or more. Any other line is dropped and counted as
    ''' corrupted.
    ''' </summary>
    Public Sub CleanCut()
        'A safeguard for corrupted game files
        On Error GoTo err_Renamed
        ' Runs before any file work, so a lock left by an earlier failed load cannot block the
        ' reads and writes below.
        CloseDB()
        'a casio string should not be shorter than 5 char otherwise it would be an orphan
        Dim i, c5 As Integer
        ' c2 counts removed duplicates and starts at zero because VB initialises Integer locals.
        ' corrupted counts every row the loop drops.
        Dim c1, c2, corrupted As Integer
        Dim MasterLog, TempLog As String
        ' The cleaned log goes to its own file in the output folder, so the source CSVs stay as
        ' they are.
        MasterLog = "C:\Seldato\EloRating\output\FIXRCook_EloLog.csv"
        corrupted = 0
        c1 = 0

        ' GetFiles reads only the top folder, so the combined and cleaned files in the output
        ' subfolder are not picked up again.
        Dim CSVFile() As String = Directory.GetFiles("C:\Seldato\EloRating", "*.csv")
        ' Deleting first makes the append loop rebuild the combined file from scratch. File.Delete
        ' does nothing when the file is absent.
        File.Delete("C:\Seldato\EloRating\output\RCook_Combined.csv")
        For Each csvPath In CSVFile
            ' Each source file is appended whole, its first line included, so only the very first
            ' line of the combined file is handled as the header.
            File.AppendAllText("C:\Seldato\EloRating\output\RCook_Combined.csv", File.ReadAllText(csvPath), Encoding.Default)
        Next
        TempLog = "C:\Seldato\EloRating\output\RCook_Combined.csv"
        Dim RCook_log As List(Of String) = File.ReadAllLines(TempLog).ToList()

        i = 1
        ' c5 is the last index: header plus three rows gives 3, header only gives 0, and an empty
        ' file gives -1.
        c5 = RCook_log.Count - 1
        If c5 = -1 Then
            RC = MsgBox("Your ELO log file Is blank.  Aborting.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        ElseIf c5 = 0 Then
            If Mid(RCook_log.Item(0), 1, 10) <> "MatchDate/" Then
                RC = MsgBox("Header missing.  Aborting.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            Else
                RC = MsgBox("Your ELO log file has no record yet.  Aborting.", MsgBoxStyle.OkOnly, GameName)
                Exit Sub
            End If
        End If

        Dim Vec() As String
        Dim CSN, c3, c4 As Integer
        ' i only advances when a row is kept. After RemoveAt the next row slides into index i and
        ' c5 shrinks by one, so the loop still ends at the last row. With rows 1 to 3 and row 2
        ' blank, i stays 2, c5 becomes 2, and the old row 3 is checked next.
        Do While i <= c5
            If Trim$(RCook_log.Item(i)) = "" Then
                RCook_log.RemoveAt(i)
                c5 = c5 - 1
                corrupted += 1
            Else
                Vec = Split(RCook_log.Item(i), ",")
                If Vec.Length <> 25 Then
                    RCook_log.RemoveAt(i)
                    c5 = c5 - 1
                    corrupted += 1
                ElseIf Len(Vec(0)) < 5 Then 'A casio string should not be shorter than 5 char otherwise it would be an orphan
                    RCook_log.RemoveAt(i)
                    c5 = c5 - 1
                    corrupted += 1
                Else
                    ' Drops the last four characters of the first field and takes Val of the rest.
                    ' 12345abcd gives 12345 and is kept; 4999abcd gives 4999 and the row is
                    ' removed.
                    CSN = CInt(Val(Mid$(Vec(0), 1, Len(Vec(0)) - 4)))
                    If CSN < 5000 Then
                        RCook_log.RemoveAt(i)
                        c5 = c5 - 1
                        corrupted += 1
                    Else
                        If c1 = 0 Then
                            c1 = CSN
                        End If
                        ' BusyShuffling stays True during the scan and is cleared on both the
                        ' normal and the error exit. DoEvents keeps the wait form painted while
                        ' the loop runs.
                        BusyShuffling = True
                        frmWait.Show()
                        System.Windows.Forms.Application.DoEvents()

                        i += 1
                        ' Progress is i over the current last index: with i at 1 and c5 at 4 the
                        ' label shows 25%.
                        frmWait.lblWAIT.Text = Math.Round(i / c5, 2) * 100 & "%"
                        frmWait.lblWAIT.Refresh()
                    End If
                End If
            End If
        Loop
        ' Sorting from index 1 for Count-1 items leaves the header at index 0. It orders the data
        ' rows with the default string comparer, which puts identical rows next to each other.
        RCook_log.Sort(1, RCook_log.Count - 1, Nothing)
        c5 = RCook_log.Count - 1
        ' Walking backwards lets RemoveAt drop the later copy of each equal pair without shifting
        ' rows still to be compared. Rows A, B, B become A, B and count one duplicate.
        For i = RCook_log.Count - 1 To 1 Step -1
            If RCook_log.Item(i) = RCook_log.Item(i - 1) Then
                c2 += 1
                RCook_log.RemoveAt(i)
            End If
        Next i
        ' WriteAllLines replaces any earlier cleaned log.
        File.WriteAllLines(MasterLog, RCook_log)

        frmWait.Dispose()

        RC = MsgBox(corrupted & " corrupted lines removed." & vbCrLf & c2 & " duplicate lines removed.")
        BusyShuffling = False

        System.Windows.Forms.Application.DoEvents()
        Exit Sub
        'I likely used loadfile globally, if it failed it caused a persistent lock, so I closed the db to release the lock.
err_Renamed:
        ' Any error is reported and the run ends, so no later step works on missing data.
        ErrorNotice(Err.Number, MethodBase.GetCurrentMethod().Name)
        ' The wait form is disposed and BusyShuffling cleared here too, so neither is left behind
        ' after a failure.
        frmWait.Dispose()
        BusyShuffling = False
    End Sub

    ''' <summary>
    ''' Releases any file lock an earlier failed load left behind: every file opened with FileOpen
    ''' is closed, then the player database is opened again on its own number.
    ''' </summary>
    Private Sub CloseDB()
        FileClose()
        OpenFile3()
    End Sub

    ''' <summary>
    ''' Content is built only when PubWebName matches one fixed site name. For any other site the
    ''' name is shown and nothing is written.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If PubWebName <> "tourhost.example" Then
            RC = MsgBox("Wrong site " & PubWebName, MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        Call BuilFargoSendContent()
    End Sub
    ''' <summary>
    ''' The steps run in a fixed order: check the temp folder, clear a leftover CSV, find the one
    ''' weekly zip and extract it. Then it merges the extracted CSVs into one CSV beside the zip,
    ''' writes the email text, optionally zips the CSV and empties the temp folder. iCase is set as
    ''' risky steps begin so the error handler can name the failing step.
    ''' </summary>
    Private Sub CreateSubmission()
        On Error GoTo err_Renamed
        Dim iCase As Int16 = 0

        Dim WorkingDir As String = "C:\Users\jsample\OneDrive\FargoFiling\Outgoing\"
        Dim TempDir As String = "C:\Ingenlab\fargotemp\"
        'Check to make sure temp directory exist and is empty
        If Not Directory.Exists(TempDir) Then
            RC = MsgBox("The working directory " & TempDir & " cannot be found!", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        ' The temp folder must start empty because extracted files are later read by name and
        ' every file in it is deleted at the end.
        If Directory.EnumerateFileSystemEntries(TempDir).Any() Then
            'directory is not empty  
            RC = MsgBox("The working directory " & TempDir & " is not empty!!", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        'files existed as ING_FR_010024_102224.zip
        Dim WeeklyZip, SingleCSV As String
        WeeklyZip = ""
        SingleCSV = ""
        Dim fils() As String = Directory.GetFiles(WorkingDir, "ING_FR_*.csv")
        If fils.Length > 0 Then
            RC = MsgBox("An old csv file already exist in " & WorkingDir & ". " &
                        " Only the weekly .zip file should be in that location. " &
                        " The .csv file will be deleted.  Continue?", MsgBoxStyle.YesNo, GameName)
            ' 7 is the MsgBoxResult value for No.
            If RC = 7 Then 'No
                Exit Sub
            Else
                iCase = 1
                File.Delete(fils(0))
                System.Windows.Forms.Application.DoEvents()
                wait(500)
            End If
        End If

        Dim ZipFils() As String = Directory.GetFiles(WorkingDir, "ING_FR_*.zip")
        If ZipFils.Length = 0 Then
            RC = MsgBox("No weekly zip file in there.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        ElseIf ZipFils.Length > 1 Then
            RC = MsgBox("Should be only the 1 weekly zip file in " & WorkingDir & ".  Please check, cleanup and retry.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        Else
            ' Takes 17 characters from where ING_FR_ starts, which fits a name of ING_FR_ plus six
            ' digits plus .zip. SingleCSV keeps the first 13 of those and adds .csv, so
            ' ING_FR_123456.zip gives ING_FR_123456.csv.
            WeeklyZip = Mid(ZipFils(0), InStr(ZipFils(0), "ING_FR_"), 17)
            SingleCSV = Mid(WeeklyZip, 1, 13) & ".csv"
            RC = MsgBox("Preparing Fargo email from zip file " & WeeklyZip & ". Continue?", MsgBoxStyle.YesNo, GameName)
            If RC = 7 Then 'No
                Exit Sub
            End If
            If File.Exists(WorkingDir & "mailout\emaillink.txt") Then
                iCase = 2
                ' The earlier email text is removed before a new one is created below.
                File.Delete(WorkingDir & "mailout\emaillink.txt")
            Else

            End If

        End If
        Dim tox, c, d As Int16
        Dim OutSt, fname, fwadate As String

        Dim Filelists As New List(Of String)
        c = 0
        d = 0
        Dim PubFullPath As String = WorkingDir & WeeklyZip
        ' The six characters after ING_FR_ are read as ddMMyy. Characters 3 and 4 go through
        ' MonthID, followed by the day, then 20 plus the two year digits.
        fwadate = Mid(PubFullPath, InStr(PubFullPath, "ING_FR_") + 7, 6)  'adds date ending to emailbody
        fwadate = MonthID(CInt(Val(Mid(fwadate, 3, 2)))) & " " & Mid(fwadate, 1, 2) & " 20" & Mid(fwadate, 5, 2)
        Application.DoEvents()

        iCase = 3
        ' BGunzip sets each extracted file's last-write time from its zip entry, and the sort key
        ' built below depends on that time.
        BGunzip(WorkingDir & WeeklyZip, TempDir)

        System.Windows.Forms.Application.DoEvents()
        wait(500)
        If Not UnzipSuccess Then RC = MsgBox("An error occurred while extracting the CSV files to " & TempDir, MsgBoxStyle.OkOnly, GameName) : Exit Sub

        Dim DirTodayFiles As IO.DirectoryInfo = New IO.DirectoryInfo(TempDir)
        Dim TodayFiles() As IO.FileInfo = DirTodayFiles.GetFiles()
        Dim TodayFile As IO.FileInfo
        ' Opened in append mode, so an existing file of that name gains another header line and
        ' more rows rather than being replaced.
        Using RT1 As New IO.StreamWriter(WorkingDir & SingleCSV, True) 'append if exist
            RT1.Write("player1, Player2, Won1, Won2,Event Date, Game, Table size, Pool Hall, Tournament, City, State, Rating1, Rating2" & vbCrLf)

            'this file is used to zip, post and email these fargorate submissions
            For Each TodayFile In TodayFiles

                ' A non-CSV file only prompts. Yes skips it; No ends the run, with the Using block
                ' closing the CSV writer.
                If UCase$(RRight(TodayFile.Name, 4)) <> ".CSV" Then
                    RC = MsgBox("Non CSV files exist in " & TempDir & " and will be ignored. Continue?", MsgBoxStyle.YesNo, GameName)
                    If RC = 7 Then 'No
                        Exit Sub
                    End If
                Else
                    tox += 1
                    ' makeNum of the ddMMyy date plus HHMM is padded to 9 characters, followed by
                    ' an underscore at position 10 and the first 8 characters of the file name at
                    ' 11 to 18. Sort therefore orders by that prefix as text, and Mid(...,11,8)
                    ' below recovers the name.
                    Filelists.Add((Pool.makeNum(Format(TodayFile.LastWriteTime, "ddMMyy"), False) & Format(TodayFile.LastWriteTime, "HHMM")).PadRight(9, " "c) & "_" & Mid(TodayFile.Name, 1, 8)) 'prefixed by julian date/time for sorting
                End If
            Next
            Filelists.Sort()

            Using SR As StreamWriter = File.CreateText(WorkingDir & "mailout\emaillink.txt")
                SR.WriteLine("Send from: support@tourhost.example")
                SR.WriteLine("Send email to: Ratings Desk <ratings@ratings.example>, Alex Sample <alex.sample@mail.example>")
                SR.WriteLine("Subject: Fargorate Weekly Tournament results submission" & vbCrLf)
                SR.WriteLine("Here are the submissions for the week ending " & fwadate & ".")
                If chkZipIt.Checked Then
                    SR.WriteLine("Attached file: " & Chr(34) & "BULK_" & WeeklyZip & Chr(34) & " (" & tox & " Tournaments' CSV record)" & vbCrLf)
                Else
                    SR.WriteLine("Attached file: " & Chr(34) & SingleCSV & Chr(34) & " (CSV records covering " & tox & " tournaments)" & vbCrLf)
                End If
                SR.WriteLine("You may use the following link to view any tournament online using the event ID#:" & vbCrLf &
                             "https://" & PubWebsite & "letsroll" & vbCrLf)
                SR.WriteLine("Thanks" & vbCrLf & "Chris")

                ' Each sorted name becomes TempDir & name & _Submitted.csv. A file missing under
                ' that name raises an error that reaches the handler with iCase still 3.
                For d = 1 To Filelists.Count
                    fname = Mid(Filelists.Item(d - 1), 11, 8)
                    Dim lines() As String = File.ReadAllLines(TempDir & Mid(Filelists.Item(d - 1), 11, 8) & "_Submitted.csv")
                    For Each line As String In lines
                        ' Blank lines and each file's own header row, which starts with player1,
                        ' are skipped, so the merged file keeps only the header written above.
                        If Not String.IsNullOrWhiteSpace(line) And Mid(line, 1, 8) <> "player1," Then
                            RT1.Write(line & vbCrLf)
                        End If
                    Next
                Next
                SR.Close()
            End Using
            RT1.Close()
        End Using

        ' With chkZipIt checked, the merged CSV is packed as BULK_ plus the weekly zip name,
        ' matching the attachment name in the email text.
        If chkZipIt.Checked Then ZipIPP(WorkingDir & SingleCSV, WorkingDir & "BULK_" & WeeklyZip)
        'Clean up afterwards
        iCase = 4
        ' Only files are deleted, clearing the folder of files for the next run's emptiness check.
        If Directory.Exists(TempDir) Then
            Dim filelist As String() = Directory.GetFiles(TempDir)
            For Each item As String In filelist
                File.Delete(item)
            Next
        End If

        RC = MsgBox(tox & " links created" & vbCrLf & c & " Files empty.")
        If File.Exists(WorkingDir & "mailout\emaillink.txt") Then
            ' Opens the email text in Notepad so it can be sent by hand.
            Process.Start("notepad.exe", WorkingDir & "mailout\emaillink.txt")
        End If
        Exit Sub
' iCase holds the last step reached, so the message names that step.
err_Renamed:
        Select Case iCase
            Case 1
                RC = MsgBox("unable to delete old .csv", MsgBoxStyle.OkOnly, GameName)
            Case 2
                RC = MsgBox("unable to delete old .txt email", MsgBoxStyle.OkOnly, GameName)
            Case 3
                RC = MsgBox("error unzipping weekly file", MsgBoxStyle.OkOnly, GameName)
            Case 4
                RC = MsgBox("error DELETING all unzip files from " & TempDir, MsgBoxStyle.OkOnly, GameName)
            Case Else
                RC = MsgBox("An unidentified error occured, check things out.", MsgBoxStyle.OkOnly, GameName)
        End Select
        Exit Sub
    End Sub
    ''' <summary>
    ''' Extracts every zip entry into targetdir, which must end with a separator because entry names
    ''' are appended to it directly. UnzipSuccess is False from the start and turns True only after
    ''' all entries are written. An exception leaves it False and reaches the caller once Finally
    ''' closes the stream.
    ''' </summary>
    Private Sub BGunzip(ByVal filename As String, ByVal targetdir As String, Optional ByVal overwrite As Boolean = True)
        UnzipSuccess = False
        Dim zipin As New ICSharpCode.SharpZipLib.Zip.ZipInputStream(File.OpenRead(filename))
        Dim foundfile As ICSharpCode.SharpZipLib.Zip.ZipEntry
        Dim Data(2048) As Byte
        Dim size As New Integer
        Dim dest As FileStream
        ' baseFull is the full target path ending in a separator, so a target of C:\temp cannot be
        ' matched by a path under C:\temp2.
        Dim baseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(targetdir), ".", targetdir))
        If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()) Then baseFull &= Path.DirectorySeparatorChar
        Dim destPath As String

        Try
            foundfile = zipin.GetNextEntry()
            Do Until foundfile Is Nothing
                destPath = Path.GetFullPath(targetdir & foundfile.ToString())
                ' An entry whose resolved path leaves the target folder, such as one named
                ' ..\x.csv, stops extraction with an IOException.
                If Not destPath.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) Then
                    zipin.Close()
                    Throw New IOException("Zip entry " & foundfile.ToString() & " is outside of " & targetdir)
                End If
                If overwrite Then
                    ' overwrite chooses Create, which replaces an existing file, or CreateNew,
                    ' which throws if the file exists.
                    dest = New FileStream(destPath, FileMode.Create)
                Else
                    dest = New FileStream(destPath, FileMode.CreateNew)
                End If
                Try
                    Do
                        ' Read returns 0 at the end of the current entry, ending the copy for that
                        ' entry only.
                        size = zipin.Read(Data, 0, Data.Length)
                        If size > 0 Then
                            dest.Write(Data, 0, size)
                        Else
                            Exit Do
                        End If
                    Loop
                    dest.Flush()
                Finally
                    dest.Close()
                End Try
                ' Set after the stream is closed so no later write changes it. CreateSubmission
                ' builds its sort key from this time.
                File.SetLastWriteTime(dest.Name, foundfile.DateTime)
                foundfile = zipin.GetNextEntry()
            Loop
        Finally
            zipin.Close()
        End Try
        UnzipSuccess = True
    End Sub

    ''' <summary>
    ''' Lists the weekly zip's entries without extracting them and writes an email text with one
    ''' online link per non-empty entry. Zero-size entries are only counted.
    ''' </summary>
    Private Sub BuilFargoSendContent()
        On Error GoTo err_Renamed
        Dim tno, c, d, nulfil As Int16
        Dim nulfiles, wkno, fwadate, OutSt As String
        Dim Filelists As New List(Of String)
        c = 0
        d = 0
        nulfil = 0
        Dim WorkingDir As String = "C:\Users\jsample\OneDrive\FargoFiling\Outgoing\"
        'files existed as ING_FR_010024_102224.zip
        Dim ZipFils() As String = Directory.GetFiles(WorkingDir, "ING_FR_*.zip")
        If ZipFils.Length = 0 Then
            RC = MsgBox("No weekly zip file in there.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        ElseIf ZipFils.Length > 1 Then
            RC = MsgBox("Too many weekly zip file in there.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        Else
            wkno = Mid(ZipFils(0), InStr(ZipFils(0), "ING_FR_"), 17)
        End If
        Dim decompressor As New ICSharpCode.SharpZipLib.Zip.ZipFile(WorkingDir & wkno)
        Dim ent As ICSharpCode.SharpZipLib.Zip.ZipEntry
        ' decompressor.Name is the zip's full path, so the date is found by searching for ING_FR_
        ' in it.
        fwadate = Mid(decompressor.Name, InStr(decompressor.Name, "ING_FR_") + 7, 6)  'adds date ending to emailbody 
        fwadate = MonthID(CInt(Val(Mid(fwadate, 3, 2)))) & " " & Mid(fwadate, 1, 2) & " 20" & Mid(fwadate, 5, 2)
        Dim [enum] As System.Collections.IEnumerator = decompressor.GetEnumerator()
        Do While [enum].MoveNext()
            ent = [enum].Current
            ' The key is makeNum of the ddMMyy date plus HHMM, a hyphen, and the first 8
            ' characters of the entry name. Zero-size entries only raise nulfil.
            If ent.Size <> 0 Then Filelists.Add(Pool.makeNum(Format(ent.DateTime, "ddMMyy"), False) & Format(ent.DateTime, "HHMM") & "-" & Mid(ent.Name, 1, 8)) Else nulfil += 1
        Loop
        decompressor.Close()
        Filelists.Sort()
        'Create and email body and right side links
        tno = Filelists.Count
        ' c ends equal to the number of listed entries.
        For d = 1 To tno
            c += 1
        Next
        Using SR As StreamWriter = File.CreateText(WorkingDir & "mailout\emaillink.txt")
            SR.WriteLine("Send from: support@tourhost.example")
            SR.WriteLine("Send email to: Ratings Desk <ratings@ratings.example>, Alex Sample <alex.sample@mail.example>")
            SR.WriteLine("Subject: Fargorate Weekly Tournament results submission" & vbCrLf)
            SR.WriteLine("Here are the submissions for the week ending " & fwadate & ". Thanks, Chris")
            SR.WriteLine("Attached Zip file: " & Chr(34) & wkno & Chr(34) & " (" & c & " CSV files)" & vbCrLf)
            For d = 1 To Filelists.Count
                ' Reads 8 characters from position 10. That is the entry name when the
                ' date-and-time prefix is 8 characters long and the hyphen sits at position 9.
                Dim tid As String = Mid(Filelists.Item(d - 1), 10, 8)
                SR.WriteLine($"Tournament {tid} Online Link: https://{PubWebsite}letsroll?tid=" & tid)
            Next

            SR.Close()
        End Using
        RC = MsgBox(c & " links created" & vbCrLf & nulfil & " Files empty.")
        If File.Exists(WorkingDir & "mailout\emaillink.txt") Then
            Process.Start("notepad.exe", WorkingDir & "mailout\emaillink.txt")
        End If


        Exit Sub
err_Renamed:
        ' The error is reported and the run ends, so later steps do not run.
        ErrorNotice(Err.Number, MethodBase.GetCurrentMethod().Name)
        ' Closes the zip when the failure came after it was opened.
        If decompressor IsNot Nothing Then decompressor.Close()
    End Sub
    ''' <summary>
    ''' Totals CSVs in the compare folder. Each .csv counts as one tournament and each data row as
    ''' one match, and a row's third and fourth fields are added as games.
    ''' </summary>
    Private Sub AddFargoZip()
        Dim wksub(), CSN As String
        Dim x, z, y, q As Integer
        Dim zipfolder, tnament As String
        z = 0
        y = 0
        q = 0

        zipfolder = "C:\Seldato\Fargo\LastOutgoingToCompare"
        Dim di As New IO.DirectoryInfo(zipfolder)
        Dim ar() As IO.FileInfo
        Dim a As IO.FileInfo
        ar = di.GetFiles()
        For Each a In ar
            If RRight(a.Name, 4) = ".csv" Then
                x += 1
                Using F1 As IO.StreamReader = New IO.StreamReader(zipfolder & "\" & a.Name)
                    ' The first line is read and discarded as the header.
                    tnament = F1.ReadLine() 'get the tournament ID or lease folder name
                    Do
                        tnament = F1.ReadLine()
                        ' Reading stops at end of file or at the first blank line, so rows after a
                        ' blank line are not counted.
                        If tnament Is Nothing Or Trim(tnament) = "" Then Exit Do
                        y += 1
                        wksub = Split(tnament, ",")
                        ' A row player1,player2,5,3,... adds 8 games; Val turns a non-numeric
                        ' field into 0.
                        q += Val(wksub(2)) + Val(wksub(3))
                    Loop
                    F1.Close()
                End Using
            End If
        Next
        RC = MsgBox("Total Tournaments:" & x & vbCrLf & "Total Matches:" & y & vbCrLf & "Total Games:" & q)
    End Sub
    Private Sub frmELOControl_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        ' Centres the form horizontally over Pool. With Pool at Left 100 and Width 800 and this
        ' form 400 wide, Left becomes 300. The top is a third of the free height, clamped to 0.
        Me.Left = CInt((Pool.Left + (Pool.Width - Me.Width) / 2))
        Me.Top = CInt(((Lheight - Me.Height) / 3))
        If Me.Top < 0 Then Me.Top = 0
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / Elo Control Panel"
        lblTodaynumber.Text = "Today: " & MakeDate(TodayNum, True, False, False) & " todaynum: " & TodayNum & " InMillisecond: " & RTtourTimeMil(MakeDate(TodayNum, False, False, False))
        SetLaptop()
        RBFennerenUtil.Checked = True
        LabInitial.Text = FavPath
        ' The list handlers skip their work while Loading is True. Clearing it last lets SetLaptop
        ' move Drive1 and Dir1 without triggering them.
        Loading = False

    End Sub

    ''' <summary>
    ''' Makes the directory selected in Dir1 the working folder. It sets the shared Initial and
    ''' InitialSingle from it and refills lstHall with the names of its files, not its subfolders.
    ''' </summary>
    Private Sub setPath()
        LabInitial.Text = (Dir1.DirList(Dir1.DirListIndex()))
        Initial = LabInitial.Text
        InitialSingle = LabInitial.Text & "\single"
        Dim di As New IO.DirectoryInfo(Initial)
        Dim ar() As IO.FileInfo
        Dim a As IO.FileInfo
        lstHall.Items.Clear()
        ar = di.GetFiles()
        For Each a In ar
            lstHall.Items.Add(a.Name)
        Next
    End Sub

    ''' <summary>
    ''' Resets the drive and folder lists to one fixed default folder, then refreshes the file list
    ''' through setPath.
    ''' </summary>
    Private Sub SetLaptop()
        ' A missing drive or folder leaves the lists where they are (error 68 / path not found).
        On Error Resume Next
        FavPath = "C:\seldato\elorating"
        Drive1.Drive = FavPath
        Dir1.Path = FavPath
        setPath()
    End Sub

    Private Sub Dir1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.SelectedIndexChanged
        If Not Loading Then
            setPath()
        End If
    End Sub

    Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
        If Not Loading Then
            On Error GoTo Drive1_Error
            ' Moving Dir1 to an unreadable drive raises an error. Error 68 gets its own message,
            ' and after any error SetLaptop returns the lists to the default folder.
            Dir1.Path = Drive1.Drive
            Exit Sub
Drive1_Error:
            If Err.Number = 68 Then
                RC = MsgBox("Drive is not available.", 0, "FennerenLab")
            Else
                RC = MsgBox("Unknow error. " & Err.Description, 0, "Ingenlab")
            End If
            SetLaptop()
        End If
    End Sub

End Class
