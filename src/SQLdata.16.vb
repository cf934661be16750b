' Builds an HTML table of the records listed in the SDGV grid, writes it to a fixed temporary file
' and opens it with the system's associated program. A first pass reads player.ipp sequentially
' and fills lstTeamRec with one entry per team that has members: the padded team name followed by
' its members' nicknames. A second pass looks up each grid row's record number, works out its
' gender, SMS, skill/form and membership text, and writes one table row. Every FileGet reuses the
' shared PlayM buffer, so any record read for a member overwrites the record being reported until
' it is read again.
Imports System.IO
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a header row, builds the team lookup list, then writes one data row per grid row, in
    ''' grid order.
    ''' </summary>
    Private Sub ToHTML()

        ' Any runtime error is reported through ErrorNotice and execution resumes at the statement
        ' after the one that failed, so a bad record can leave a partial or empty row while the
        ' rest of the report is still written.
        On Error GoTo ErrorHandler
        Dim MemberSTR As String = ""
        Dim Rec As Int16 = 0
        Dim MemberRec As Int16 = 0
        Dim Street As String
        Dim HTMLresults As StreamWriter
        Dim q As String = ""
        Dim ShortHTMLfileNAme As String = "DatabaseTemp.html"

        'Create the HTML file (or open an existing HTML file)
        HTMLresults = File.CreateText(GamePath & HTMLPath & ShortHTMLfileNAme)

        ' File.CreateText above overwrites any earlier DatabaseTemp.html, so each run replaces the
        ' previous report unless the user saves it under another name.
        RC = MsgBox("This report will output as " & ShortHTMLfileNAme & vbNewLine _
                    & vbNewLine & "Select " & Chr(34) & "File" & Chr(34) & "-" & Chr(34) _
                    & "Save as" & Chr(34) & " to save permanently with a meaningful name)", MsgBoxStyle.OkOnly, GameName)

        ' Cells are placed by position: the header has 26 columns, and both row builders below
        ' must emit the same 26 cells in the same order, so a column added here must be added in
        ' both places.
        q = "<HTML><HEAD></HEAD><BODY>"
        HTMLresults.WriteLine(q)
        q = "<TABLE BORDER=1 FONTSIZE=-1 BGCOLOR=#ffffff CELLPADDING=2>"
        HTMLresults.WriteLine(q)
        q = "<TR>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Record #</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Type</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Name</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Alias</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Address</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>City</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>State/Prov</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Country</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>ZIP/P.Code</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>League</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>Gender</FONT></TD>"
        HTMLresults.WriteLine(q)
        ' The SkillVar captions head the computed Sform columns; the order 1, 2, 3, 4, 6 here
        ' matches Sform(1) to Sform(4) and then Sform(6) in the data rows.
        q = "<TD align='center'><font size='1'>" & SkillVar(1) & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & SkillVar(2) & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & SkillVar(3) & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & SkillVar(4) & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & SkillVar(6) & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "FARGO ID#" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & SkillVar(5) & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Flagged" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Email" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Day time #" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Cell #" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "SMS Avail." & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Opt-in SMS" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Add. Info" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "<TD align='center'><font size='1'>" & "Team Membership" & "</FONT></TD>"
        HTMLresults.WriteLine(q)
        q = "</TR>"
        HTMLresults.WriteLine(q)

        ' Both channels open the same file in random mode with the PlayM record length. Channel 4
        ' does the sequential scan, while channel 14 serves member lookups, so jumping to a
        ' member's record does not move the scan position on channel 4.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        FileClose(14)
        FileOpen(14, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        ' lstTeamRec is rebuilt on every run because the player rows use it as their
        ' team-membership lookup.
        lstTeamRec.Items.Clear()

        ' The first record is read before the loop and the next one at NEXTTEAM, so EOF is always
        ' tested on the result of the most recent read.
        Seek(4, 1)
        FileGet(4, PlayM)

        Dim x As String = ""
        Dim SR As Int16
        Dim GenderSTR As String
        While Not EOF(4)
            MemberSTR = ""
            If PlayM.Used = True Then
            Else
                'use only active records. If the record is inactive, it is as though the record is brand new
                If PlayM.IsAteam = True Then

                    ' The name is padded to 30 characters so the second pass can recover it with
                    ' Mid(…, 1, 30); for example, a team "Aces" with members Bob and Sue becomes
                    ' "Aces" plus 26 spaces followed by "(Bob)-(Sue)".
                    x = BTN(PlayM.FullName).PadRight(30, " ")
                    ' Street is captured before any member read overwrites PlayM; its characters
                    ' act as per-slot flags for the PlayMTL entries read after LoadTLM.
                    Street = PlayM.Street
                    LoadTLM()

                    ' Up to 10 slots are read, stopping at the first zero entry, and slot n counts
                    ' only if character n of Street is "/" or "\". With Street "/-\" and three
                    ' non-zero slots, only slots 1 and 3 are listed.
                    For MemberRec = 1 To 10
                        If PlayMTL(1) = 0 Then Exit For
                        If PlayMTL(MemberRec) = 0 Then Exit For
                        If Mid(Street, MemberRec, 1) = "/" Or Mid(Street, MemberRec, 1) = "\" Then
                            'already in array
                            FileGet(14, PlayM, PlayMTL(MemberRec))
                            'this is a member of the team
                            ' display RTFName + (nick)
                            MemberSTR = MemberSTR & IIf(MemberSTR <> "", "-", "") & "(" & Trim(PlayM.NickName) & ")"
                        End If
                    Next

                    ' A team with no flagged members is never added to lstTeamRec, so no player
                    ' row will name it.
                    If MemberSTR = "" Then GoTo NEXTTEAM

                    ' Each entry is the 30-character name followed by nicknames in parentheses,
                    ' joined by "-".
                    lstTeamRec.Items.Add(x & MemberSTR)
                End If
            End If
NEXTTEAM:
            FileGet(4, PlayM)
        End While

        ' Only the lookup channel is closed; channel 4 stays open for the random reads below.
        FileClose(14)

        'player listing
        SR = 0
        GenderSTR = ""
        ' Cell 0 of each grid row holds the record number that is read from the file.
        For Rec = 0 To SDGV.RowCount - 1
            MemberSTR = ""
            ' Val gives 0 for empty or non-numeric cell text.
            SR = Val(SDGV.Rows(Rec).Cells(0).Value)

            FileGet(4, PlayM, SR)
            If PlayM.IsAteam = False Then


                'get the list of teams this player is on.
                For MemberRec = 0 To lstTeamRec.Items.Count - 1

                    ' The search includes the parentheses, so nickname "Bob" matches "(Bob)" but
                    ' not "(Bobby)". A player listed on several teams gets each team's trimmed
                    ' name, each followed by a space.
                    If InStr(lstTeamRec.Items(MemberRec), "(" & Trim(PlayM.NickName) & ")") Then
                        MemberSTR = MemberSTR & Trim(Mid(lstTeamRec.Items(MemberRec), 1, 30)) & " "
                    End If

                Next
            Else
                'team
                'need a list of players on this team
                Street = PlayM.Street
                ' This repeats the member walk from the first pass, but it reads on channel 4 and
                ' prefixes each nickname with RTFName(1, False).
                MemberSTR = ""
                LoadTLM()

                For MemberRec = 1 To 10
                    If PlayMTL(1) = 0 Then Exit For
                    If PlayMTL(MemberRec) = 0 Then Exit For
                    If Mid(Street, MemberRec, 1) = "/" Or Mid(Street, MemberRec, 1) = "\" Then
                        'already in array
                        FileGet(4, PlayM, PlayMTL(MemberRec))
                        'this is a member of the team
                        ' display RTFName + (nick)
                        MemberSTR = MemberSTR & IIf(MemberSTR <> "", "-", "") & RTFName(1, False) & "(" & Trim(PlayM.NickName) & ")"
                    End If
                Next
                ' "NO MEMBERS" is shown in place of a blank membership cell.
                If MemberSTR = "" Then
                    MemberSTR = "NO MEMBERS"
                End If
                ' The member reads overwrote PlayM, so the team record is read again; otherwise
                ' the rest of the row would show the last member's fields.
                FileGet(4, PlayM, SR)
            End If

            GenderSTR = ""
            ' The first set flag wins in the order Male, Female, Mixed; when none is set the cell
            ' is blank.
            If PlayM.Male = True Then
                GenderSTR = "Male"
            ElseIf PlayM.Female = True Then
                GenderSTR = "Female"
            ElseIf PlayM.Mixed = True Then
                GenderSTR = "Mixed"
            End If
            'tournament invites
            Dim g As String = ""
            ' "?" means the parameters needed for the test are not loaded. Otherwise InStr is a
            ' substring test, so a non-blank country counts as served when its trimmed text
            ' appears anywhere in SMSserving.
            If LoadedParametersOK = False Then
                g = "?"
            Else
                If Trim(PlayM.Country) <> "" AndAlso InStr(SMSserving, Trim(PlayM.Country)) > 0 Then
                    g = "Yes"
                Else
                    g = "No"
                End If
            End If
            'Calculate skill/form levels
            Dim Sform(6) As String

            Sform(1) = WRating(PlayM.Handicap) 'skill

            ' Characters 6 to 10 of Last25match hold the form value, which is clamped to the range
            ' 0 to 10 before WRating. For example, "12.5" gives WRating(10) and "-3" gives
            ' WRating(0).
            If Val(Trim(Mid(PlayM.Last25match, 6, 5))) > 10 Then
                Sform(2) = WRating(10) 'form
            ElseIf Val(Trim(Mid(PlayM.Last25match, 6, 5))) < 0 Then
                Sform(2) = WRating(0)
            Else
                Sform(2) = WRating(Val(Trim(Mid(PlayM.Last25match, 6, 5))))
            End If

            ' Zero is shown as "N/A" rather than 0.
            Sform(3) = IIf(PlayM.LastHandiFactor = 0, "N/A", PlayM.LastHandiFactor)

            ' Characters 1 to 5 hold a number; a value of 0 or non-numeric text is shown as "N/A".
            Sform(4) = IIf(Val(Trim(Mid(PlayM.Last25match, 1, 5))) = 0, "N/A", Val(Trim(Mid(PlayM.Last25match, 1, 5))))

            If PlayM.IsAteam = True Then
                Sform(6) = "---" 'no such thing as ID# for a team
            Else
                ' For players, the value comes from EloCurrentFromCSV keyed by the trimmed
                ' nickname, and any NewEloChar marker is stripped from the returned text.
                Sform(6) = EloCurrentFromCSV(Trim(PlayM.NickName), PlayM.Handicap, False, False, False, False, 0)
                Sform(6) = Sform(6).Replace(NewEloChar, "")
            End If

            'output for HTML
            'MALE/FEMALE/MIXED
            If PlayM.IsAteam = True Then
                ' A team row differs from a player row only in its type label, its name taken from
                ' FullName, and an address of "N/A". The 18th cell is left empty in both row
                ' builders.
                q = "<TR>" _
                   & "<TD align='center'><font size='1'>" & SR & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & "Team" & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.FullName & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.NickName & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & "N/A" & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.City & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.State & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Country & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & UCase(Trim(PlayM.Postal)) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & RTleagueC(PlayM.spareLong) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & GenderSTR & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(1) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(2) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(3) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(4) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(6) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Trim(PlayM.WagerMemo) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & IIf(PlayM.SpareBool2 = True, "Yes", "") _
                   & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Email & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Wnumber & IIf(Val(Trim(PlayM.Wextension)) > 0, " Ext: " & PlayM.Wextension, "") _
                   & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Hnumber & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & g & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & IIf(PlayM.TourAdvise = True, "Yes", "") _
                   & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Trim(Mid(PlayM.AddInfo, 1, 70)) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & MemberSTR & "</FONT></TD></TR>" & vbNewLine
            Else
                ' A player row shows the name from RTFName(1, False) and the street address.
                q = "<TR>" _
                   & "<TD align='center'><font size='1'>" & SR & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & "Player" & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & RTFName(1, False) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.NickName & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Street & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.City & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.State & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Country & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & UCase(Trim(PlayM.Postal)) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & RTleagueC(PlayM.spareLong) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & GenderSTR & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(1) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(2) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(3) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(4) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Sform(6) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Trim(PlayM.WagerMemo) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & IIf(PlayM.SpareBool2 = True, "Yes", "") _
                   & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Email & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Wnumber & IIf(Val(Trim(PlayM.Wextension)) > 0, " Ext: " & PlayM.Wextension, "") _
                   & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & PlayM.Hnumber & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & g & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & IIf(PlayM.TourAdvise = True, "Yes", "") _
                   & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & Trim(Mid(PlayM.AddInfo, 1, 70)) & "</FONT></TD>" & vbNewLine _
                   & "<TD align='center'><font size='1'>" & MemberSTR & "</FONT></TD></TR>" & vbNewLine
            End If
            'end of database report table row...
            HTMLresults.WriteLine(q)
        Next
        'end of database report table...
        q = "</TABLE></BODY></HTML>"
        ' The table is closed and the writer flushed before the file is opened, so the viewer sees
        ' the complete report.
        HTMLresults.WriteLine(q)
        HTMLresults.Close()

        ' Channel 4 has been open since the first pass and is released here.
        FileClose(4)

        ' The report opens with whatever program the system associates with .html files.
        RunShellExecute("open", GamePath & HTMLPath & ShortHTMLfileNAme, 0, 0, SW_SHOWNORMAL)
        ' This keeps a successful run from falling into the error handler.
        Exit Sub
ErrorHandler:
        ' ErrorNotice receives the error number and this method's name; Resume Next then continues
        ' with the following statement.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

End Class
