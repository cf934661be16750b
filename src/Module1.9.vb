' Rebuilds a random-access player file from an existing one, then appends players read from a
' comma-separated text file and writes a plain-text import log. Active records (Used = False) are
' first copied from CSVplayerToclean.ipp into a fresh CSVplayer.ipp, and rc2 then marks the next
' free record slot for appended rows. Each CSV row is turned into the PlayM record, checked
' against every active record on file 3 for a matching full name or alias, and written at rc2 only
' if it passes. A final pass over the finished file reports duplicate aliases and totals, and
' ImportResult.txt receives the whole log.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Reflection
Imports System.Net.NetworkInformation

Partial Module Module1

    Public Sub SavePLayMan()
        ' Any runtime error jumps to errorhandler; during the row loop this skips only the current
        ' row, so one bad row does not stop the import.
        On Error GoTo errorhandler
        Dim hasTitles As Boolean = True
        ' Column map: each value is the zero-based index of a field in a CSV row, and -1 means the
        ' column is absent, so the matching record field gets a default or blank padding instead;
        ' for example, genderFirst = 6 reads the seventh field.
        Dim lastNameFirst As Short = -1
        Dim firstNameFirst As Short = 0
        Dim nickFirst As Short = 1
        Dim CityFirst As Short = 2
        Dim StateFirst As Short = 3
        Dim LeagueNameFirst As Short = 5
        Dim genderFirst As Short = 6
        Dim HandicapFirst As Short = -1
        Dim WagerMemoFirst As Short = 7
        Dim eMailFirst As Short = -1
        Dim StreetAddrFirst As Short = -1
        Dim PostalFirst As Short = -1
        Dim HomeNumFirst As Short = 8
        Dim WinphoneNumFirst As Short = -1
        Dim WinphoneExtFirst As Short = -1
        Dim TourAdviseFirst As Short = 9

        Dim readLastName As String = ""
        Dim readFirstName As String = ""
        Dim readHandicap As Short
        Dim readFullName As String = ""
        Dim readNickName As String = ""
        Dim x As Short = 0
        Dim ResultLogString As String = ""
        Dim recnum As Short = 0
        Dim rc2 As Short
        Dim failures As Short = 0
        Dim regTitleFilters As New Regex("\(.*\)")
        Dim inImport As Boolean = False

        ' File number 3 is closed before the delete so the file is not held open; File.Delete does
        ' not throw if the file does not exist yet.
        FileClose(3)
        System.IO.File.Delete(GamePath & CSVimportPath & "CSVplayer.ipp")
        FileOpen(3, GamePath & CSVimportPath & "CSVplayer.ipp", OpenMode.Random, OpenAccess.Default, OpenShare.Shared, Len(PlayMan))
        FileClose(1)
        FileOpen(1, GamePath & CSVimportPath & "CSVplayerToclean.ipp", OpenMode.Random, OpenAccess.Default, OpenShare.Shared, Len(PlayMan))
        rc2 = 1
        Seek(1, 1)
        Dim recnumMoving As Short
        ' Compacts the source file: only records with Used = False are copied, packed one after
        ' another from record 1, so rc2 ends one past the last copied record.
        Do While Not EOF(1)
            FileGet(1, PlayMan)
            If PlayMan.Used = False Then
                FilePut(3, PlayMan, rc2)
                rc2 += 1
            End If
        Loop
        FileClose(1)
        Dim rF As TextFieldParser = New TextFieldParser(GamePath & CSVimportPath & "CSVdata.txt")
        rF.TextFieldType = FieldType.Delimited
        rF.Delimiters = New String() {","}
        ' Quotes are not treated specially, so a comma inside a quoted value splits it into two
        ' fields and shifts every later column index.
        rF.HasFieldsEnclosedInQuotes = False
        Dim currentRow As String()

        ' The first line is read and discarded as column titles.
        If hasTitles Then
            currentRow = rF.ReadFields()
        End If

        inImport = True
        Do While Not rF.EndOfData
            currentRow = rF.ReadFields()
            If genderFirst = -1 Then
                PlayM.Male = True
                PlayM.Female = False
            Else
                If UCase(currentRow(genderFirst).ToString) = "MALE" Then
                    PlayM.Male = True
                    PlayM.Female = False
                ElseIf UCase(currentRow(genderFirst).ToString) = "FEMALE" Then
                    PlayM.Male = False
                    PlayM.Female = True
                Else
                    ResultLogString = ResultLogString & currentRow(firstNameFirst) & " gender defaulted to Male" & vbCrLf
                    PlayM.Male = True
                    PlayM.Female = False
                End If
            End If
            If lastNameFirst > -1 Then
                readLastName = cleanImportStr(currentRow(lastNameFirst))
            End If
            If firstNameFirst > -1 Then
                readFirstName = cleanImportStr(currentRow(firstNameFirst))
            End If
            ' With a last name the full name is "last first", e.g. "Smith" and "John" give "Smith
            ' John"; with no last-name column it is just the first-name field.
            If CStr(readLastName) = "" Then
                readFullName = readFirstName
            Else
                readFullName = readLastName & " " & readFirstName
            End If

            ' In LongName mode the two parts are cut separately (20 and 25 chars) and stored apart
            ' below; otherwise the joined name is cut to 25 chars and the cut is logged.
            If LongName Then
                If Len(readLastName) > 20 Then
                    readLastName = Mid(readLastName, 1, 20)
                End If
                If Len(readFirstName) > 25 Then
                    readFirstName = Mid(readFirstName, 1, 25)
                End If
            Else
                If Len(readFullName) > 25 Then
                    ResultLogString = ResultLogString & Trim(readFullName) & " reduced to 25 chars." & vbCrLf
                    readFullName = Mid(readFullName, 1, 25)
                End If
            End If

            ' End stops the whole application at once, so no log is written for rows already
            ' processed.
            If CStr(Trim(readFullName)) = "" Then
                RC = MsgBox("Some names are blank, aborting.")
                End
            End If

            ' Seek back to record 1 before every scan, because FileGet advances the position and
            ' the previous scan left it at end of file.
            Seek(3, 1)
            recnumMoving = 0
            Do While Not EOF(3)
                recnumMoving += 1
                FileGet(3, PlayMan)
                ' Only active records are compared, and case is ignored; a match skips the row
                ' without writing it.
                If PlayMan.Used = False AndAlso UCase(RTFName(2, False)) = UCase(readFullName) Then
                    ResultLogString = ResultLogString & Trim(readFullName) & " already on file" & vbCrLf
                    GoTo skipout
                End If
            Loop

            If LongName Then
                PlayM.WagerIDinfo = readLastName
                PlayM.FullName = readFirstName
                PlayM.NumRec = LongNameFirstRelease
            Else
                PlayM.WagerIDinfo = StrDup(20, " ")
                PlayM.FullName = readFullName
                PlayM.NumRec = 0
            End If
            ' A supplied alias is cleaned and cut to 12 chars; when the column is missing or
            ' blank, an alias is built from RTFName(1, False), recapitalised and space-padded to
            ' 12.
            If nickFirst <> -1 AndAlso Trim(currentRow(nickFirst)) <> "" Then
                readNickName = cleanImportStr(currentRow(nickFirst))
                If Len(readNickName) > 12 Then
                    ResultLogString = ResultLogString & "Alias " & readNickName & " was too long" & vbCrLf
                    readNickName = Mid(readNickName, 1, 12)
                End If
            Else
                readNickName = RTFName(1, False)
                If Len(readNickName) <= 12 Then
                    readNickName = Pool.CapIt(LCase(readNickName))
                    readNickName = readNickName.PadRight(12, " "c)
                Else
                    readNickName = SQLbase.CapAndNick(readNickName).PadRight(12, " "c)
                End If
            End If
            If CStr(Trim(readNickName)) = "" Then
                RC = MsgBox("Some aliases are blank, aborting.")
                End
            End If
' Re-entry point: after the user types a new alias, the scan restarts from record 1, so the new
' alias is checked against every active record again.
duplicateAlias:
            Dim foundNick As String = ""
            recnumMoving = 0
            Seek(3, 1)
            Do While Not EOF(3)
                recnumMoving += 1
                FileGet(3, PlayMan)
                If PlayMan.Used = False AndAlso UCase(Trim(PlayMan.NickName)) = UCase(Trim(readNickName)) Then
                    Do
                        foundNick = InputBox(RTFName(2, False) & " already uses alias " & readNickName & ".  Please enter a proper alternate substitute alias for " & readFullName & vbCrLf & "Enter ""skip"" to skip the record.")
                        ' A blank answer repeats the prompt; only the exact lowercase "skip" drops
                        ' the row, and any other text becomes the alias under test.
                        If foundNick = "" Then
                            RC = MsgBox("You must enter an alias.")
                        Else
                            If foundNick = "skip" Then
                                ResultLogString = ResultLogString & Trim(readFullName) & " viewed as duplicate with existing " & RTFName(2, False) & " (alias """ & Trim(readNickName) & """) and skipped import." & vbCrLf
                                recnumMoving -= 1
                                GoTo skipout
                            Else
                                readNickName = foundNick
                                ResultLogString = ResultLogString & "Alias """ & Trim(readNickName) & """ manually created for " & Trim(readFullName) & ". Conflicting with " & RTFName(2, False) & " (alias """ & Trim(PlayMan.NickName) & """)" & vbCrLf
                                GoTo duplicateAlias
                            End If
                        End If
                    Loop
                End If
            Loop
            PlayM.NickName = readNickName

            If HandicapFirst <> -1 Then
                ' CShort on a non-numeric field raises an error, which the handler turns into a
                ' skipped row and a counted failure; numeric values are clamped to 1–10, so 12
                ' becomes 10 and 0 becomes 1.
                readHandicap = CShort(currentRow(HandicapFirst))
                If readHandicap < 1 Then readHandicap = 1
                If readHandicap > 10 Then readHandicap = 10
                PlayM.Handicap = readHandicap
            Else
                ' With no handicap column, the default depends on the gender set above: 4 for male
                ' and 3 for female.
                If PlayM.Male = True Then
                    PlayM.Handicap = 4.0
                Else
                    PlayM.Handicap = 3.0
                End If
            End If
            If StreetAddrFirst <> -1 Then
                PlayM.Street = Trim(currentRow(StreetAddrFirst))
            Else
                ' Absent columns are filled with spaces of a fixed width rather than left empty.
                PlayM.Street = StrDup(40, " ")
            End If
            If CityFirst <> -1 Then
                PlayM.City = Trim(currentRow(CityFirst))
            Else
                PlayM.City = StrDup(25, " ")
            End If
            If StateFirst <> -1 Then
                ' A two-character state value is expanded through FullState; any other length is
                ' stored as given.
                If Len(currentRow(StateFirst)) = 2 Then
                    PlayM.State = FullState(currentRow(StateFirst))
                Else
                    PlayM.State = currentRow(StateFirst)
                End If
            Else
                PlayM.State = StrDup(20, " ")
            End If
            PlayM.Country = "United States"
            If LeagueNameFirst <> -1 Then
                ' The league name is turned into a number by RTleagueNum and kept in spareLong.
                PlayM.spareLong = RTleagueNum(Trim(currentRow(LeagueNameFirst)))
            Else
                PlayM.spareLong = 0
            End If
            If PostalFirst <> -1 Then
                PlayM.Postal = Trim(currentRow(PostalFirst))
            Else
                PlayM.Postal = StrDup(12, " ")
            End If
            If WinphoneNumFirst <> -1 Then
                PlayM.Wnumber = Trim(currentRow(WinphoneNumFirst))
            Else
                PlayM.Wnumber = StrDup(15, " ")
            End If
            If WinphoneExtFirst <> -1 Then
                PlayM.Wextension = Trim(currentRow(WinphoneExtFirst))
            Else
                PlayM.Wextension = StrDup(6, " ")
            End If
            If HomeNumFirst <> -1 Then
                PlayM.Hnumber = Trim(currentRow(HomeNumFirst))
            Else
                PlayM.Hnumber = StrDup(15, " ")
            End If
            If eMailFirst <> -1 Then
                PlayM.Email = Trim(currentRow(eMailFirst))
            Else
                PlayM.Email = StrDup(75, " ")
            End If
            If TourAdviseFirst <> -1 Then
                ' TourAdvise is True only for "YES" in any letter case; every other value,
                ' including blank, gives False.
                If UCase(currentRow(TourAdviseFirst).ToString) = "YES" Then
                    PlayM.TourAdvise = True
                Else
                    PlayM.TourAdvise = False
                End If
            Else
                PlayM.TourAdvise = False
            End If
            If WagerMemoFirst <> -1 Then
                PlayM.WagerMemo = Trim(currentRow(WagerMemoFirst))
            Else
                PlayM.WagerMemo = StrDup(20, " ")
            End If

            ' Every field not taken from the CSV is reset here, because PlayM is reused from row
            ' to row and would otherwise carry values from the previous row.
            PlayM.AddInfo = StrDup(100, " ")
            PlayM.DataBaseID = StrDup(8, " ")
            PlayM.Used = False

            'useless info

            PlayM.TTLteamMember = 0

            'legacy pool data
            PlayM.TL1 = 0
            PlayM.TL2 = 0
            PlayM.TL3 = 0
            PlayM.TL4 = 0
            PlayM.TL5 = 0
            PlayM.TL6 = 0
            PlayM.TL7 = 0
            PlayM.TL8 = 0
            PlayM.TL9 = 0
            PlayM.TL10 = 0
            PlayM.IsAteam = False
            PlayM.SpareBool1 = False
            PlayM.SpareBool2 = False
            PlayM.SpareBool3 = False
            PlayM.SpareBool4 = False
            PlayM.Last25match = StrDup(1250, " ")
            PlayM.LastHandiFactor = 0
            PlayM.AliasChange = False
            PlayM.HasPic = False
            PlayM.Mixed = False
            ' Only rows that reach this point advance rc2 and recnum; skipped and failed rows jump
            ' past both.
            FilePut(3, PlayM, rc2)
            rc2 += 1
            recnum += 1
skipout:
        Loop
        inImport = False
        FileClose(3)
        ' Reopening lets LOF report the final length including the appended records.
        FileOpen(3, GamePath & CSVimportPath & "CSVplayer.ipp", OpenMode.Random, OpenAccess.Default, OpenShare.Shared, Len(PlayMan))
        ' LOF divided by the record length gives the record count, e.g. 50 records give indices
        ' 0–51; only indices 1 onward are filled.
        Dim fullNames(CInt(LOF(3) \ Len(PlayMan)) + 1) As String
        Dim dupes As Boolean = False
        recnumMoving = 0
        Seek(3, 1)
        Do While Not EOF(3)
            FileGet(3, PlayMan)
            ' Each alias is compared with all earlier ones, so a repeated alias is logged once for
            ' every earlier copy it matches; this check also covers records whose Used flag is
            ' True.
            For x = 1 To recnumMoving
                If fullNames(x) = PlayMan.NickName Then
                    ResultLogString = ResultLogString & "Duplicate ALIAS in final file: " & PlayMan.NickName & vbCrLf
                    dupes = True
                End If
            Next
            ' When the loop ends, recnumMoving holds the number of records in the file, which is
            ' reported as the total below.
            recnumMoving += 1
            fullNames(recnumMoving) = PlayMan.NickName
        Loop
        ' The warning is put at the front so it is the first line of the log.
        If dupes = True Then ResultLogString = "DUPLICATE ALIASES IN FINAL FILE!!!!!!!!!!!!!!!" & ResultLogString
        ResultLogString = ResultLogString & recnum & " records appended/imported." & vbCrLf
        ResultLogString = ResultLogString & failures & " failures." & vbCrLf
        ResultLogString = ResultLogString & recnumMoving & " records total in updated database." & vbCrLf
        Dim fileNameOutHere As String = "ImportResult.txt"

        ' CreateText replaces any earlier ImportResult.txt, so the file holds only the latest run.
        Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(GamePath & CSVimportPath & fileNameOutHere)
        sw.WriteLine(ResultLogString)
        sw.Close()
        rF.Close()
        Exit Sub

        'start error handler-------------------------------------------------------------------

errorhandler:
        ' The reported line is derived from recnum, the count of rows appended so far, and the
        ' message names the failing method.
        ResultLogString = ResultLogString & "Reading line " & recnum - 1 & " Error:" & Err.Number & " " & Err.Description & " in " & MethodBase.GetCurrentMethod().Name
        failures += 1
        ' Outside the row loop, an error closes the parser and both file numbers and leaves
        ' without writing the log file.
        If Not inImport Then
            If rF IsNot Nothing Then rF.Close()
            FileClose(1)
            FileClose(3)
            Exit Sub
        End If
        ' Inside the row loop, execution resumes at skipout, so the row is not written and the
        ' next CSV row is read.
        Resume skipout 'end error handler

    End Sub

End Module
