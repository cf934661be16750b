' Builds HTML reports as timestamped temp files under GamePath & HTMLPath and opens each finished
' file through RunShellExecute. lblHtml1_Click turns the fixed-width text rows of GridPlay into a
' points or participation table, with an optional league column. ExportData walks the tournament
' files listed in lstTMN, loads each closed one into the shared Tourd structure and writes one row
' per player with placement, points and roster size. labBR_Click copies the same GridPlay points
' column into the Tour roster as participation tickets, capped at 2500 per event. The error
' handlers report through ErrorNotice and then resume at the statement after the one that failed.
Imports System.IO

Partial Public Class frmPoints
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes the current GridPlay list as an HTML table with 3 columns, or 4 when ShowLeague adds
	''' the league column, and then opens the file.
	''' </summary>
	Private Sub lblHtml1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHtml1.Click
		On Error GoTo ErrorHandler

		Dim row As Short
		Dim willWrite_V As StreamWriter
		Dim fileWrite As String = ""
		Dim fileName As String

		' The name is "temp" plus ddMMyy plus HHmmss, which is twelve digits. Two reports made in
		' the same second get the same name, and File.CreateText then overwrites the first one.
		fileName = "temp" & Format(Now, "ddMMyy") & Format(Now, "HHmmss") & ".html"
		' The path is built by plain concatenation, so the separators have to come from GamePath
		' and HTMLPath themselves.
		willWrite_V = File.CreateText(GamePath & HTMLPath & fileName)

		fileWrite = "<HTML>" & "<HEAD></HEAD>" & "<BODY>" & vbCrLf

		fileWrite = fileWrite & "<TABLE BORDER=1 FONTSIZE=2 CELLPADDING=2>" & vbCrLf
		'***
		If Participation Then
			' Participation is tested before ShowLeague, so its 3-column title is used even when
			' ShowLeague is also set. The column rows below depend only on ShowLeague.
			fileWrite = fileWrite & "<TR>" & "<TD nowrap colspan=3 align='left'>" & "<font size='2'>PARTICIPATION RESULTS / As of " & MakeDate(TodayNum, True, False, False) & "</FONT>" & "</TD></TR>" & vbCrLf
		ElseIf ShowLeague Then
			fileWrite = fileWrite & "<TR>" & "<TD nowrap colspan=4 align='left'>" & "<font size='2'>POINTS RESULTS / As of " & MakeDate(TodayNum, True, False, False) & "</FONT>" & "</TD></TR>" & vbCrLf
		Else
			fileWrite = fileWrite & "<TR>" & "<TD nowrap colspan=3 align='left'>" & "<font size='2'>POINTS RESULTS / As of " & MakeDate(TodayNum, True, False, False) & "</FONT>" & "</TD></TR>" & vbCrLf
		End If

		'FOR LEAGUE
		If ShowLeague Then
			fileWrite = fileWrite & "<TR>" & "<TD nowrap colspan=4 align='left'>" & "<font size='2'>" & Label2.Text & "</FONT>" & "</TD></TR>" & vbCrLf
			fileWrite = fileWrite & "<TR><TD>Alias</TD><TD>Full Name</TD><TD>Points</TD><TD>League</TD></TR>" & vbCrLf
		Else
			fileWrite = fileWrite & "<TR>" & "<TD nowrap colspan=3 align='left'>" & "<font size='2'>" & Label2.Text & "</FONT>" & "</TD></TR>" & vbCrLf
			fileWrite = fileWrite & "<TR><TD>Alias</TD><TD>Full Name</TD><TD>Points</TD></TR>" & vbCrLf
		End If

		'FOR LEAGUE
		willWrite_V.WriteLine(fileWrite)

		' Each GridPlay item is read as fixed-width text. Mid is 1-based and returns a shorter or
		' empty string past the end, so a short row gives empty cells rather than an error.
		For row = 0 To GridPlay.Items.Count - 1
			fileWrite = "<TR>" & vbCrLf
			' Column layout: alias is characters 1–12, full name is 14–38 (25 characters from 14),
			' points are 39–43, and league, when shown, is 48–50.
			fileWrite = fileWrite & " <TD nowrap align='center'>" & "<font size='2'>" & Trim(Mid(GridPlay.Items(row), 1, 12)) & "</FONT>" & "</TD>" & vbCrLf
			fileWrite = fileWrite & " <TD nowrap align='center'>" & "<font size='2'>" & Trim(Mid(GridPlay.Items(row), 14, 25)) & "</FONT>" & "</TD>" & vbCrLf
			fileWrite = fileWrite & " <TD nowrap align='center'>" & "<font size='2'>" & Trim(Mid(GridPlay.Items(row), 39, 5)) & "</FONT>" & "</TD>" & vbCrLf
			'FOR LEAGUE
			If ShowLeague Then fileWrite = fileWrite & " <TD nowrap align='center'>" & "<font size='2'>" & Trim(Mid(GridPlay.Items(row), 48, 3)) & "</FONT>" & "</TD>" & vbCrLf
			'FOR LEAGUE
			fileWrite = fileWrite & "</TR>"

			willWrite_V.WriteLine(fileWrite)
		Next row

		fileWrite = "</TABLE></BODY>" & "</HTML>"
		' The dialog appears before the closing tags are written, so the file stays open and
		' incomplete until the user dismisses it.
		RC = MsgBox("This report will output as " & fileName & vbCrLf & vbCrLf & "Select ""File""-""Save as"" to save permanently with a meaningful name)", MsgBoxStyle.OkOnly, GameName)

		willWrite_V.WriteLine(fileWrite)
		willWrite_V.Close()
		frmPrint.Dispose()

		' The file is only handed to the shell after Close, so the viewer reads the complete
		' document.
		RunShellExecute("open", GamePath & HTMLPath & fileName, 0&, 0&, 1)
		Application.DoEvents()

		Exit Sub

ErrorHandler:
		ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
		Resume Next
	End Sub
	''' <summary>
	''' Counts roster entries into PlayCount, which is not reset here and so adds to its current
	''' value. It then walks the grid from the last entry down to entry 2, numbering each real entry
	''' (not empty and not ByeName) as "#nn OUT". For example, tal 7 becomes "# 7 OUT" through
	''' PadLeft(2).
	''' </summary>
	Private Sub GetCHIPout()
		Dim targ, tal As Short
		targ = 1
		' The scan stops at the first Tsex value that is not positive, so the roster must end with
		' such an entry.
		Do While Tourd.Tsex(targ) > 0 'get total players
			PlayCount = PlayCount + 1
			targ = targ + 1
		Loop

		tal = 0
		tal = PlayCount
		For Y = PlayCount To 2 Step -1
			If Tourd.GridIDNick(Y) <> "" And Tourd.GridIDNick(Y) <> ByeName Then
				tal = tal - 1
				Dim b As String = "#" & Trim(Str(tal)).PadLeft(2) & " OUT"
			End If
		Next
	End Sub
	''' <summary>
	''' Exports every closed tournament in lstTMN into one 11-column HTML table. Each tournament
	''' gets a title row, a header row and player rows. Chip-out events are listed in elimination
	''' order, open and other format-5 events list each distinct roster name once, and knockout
	''' formats are listed by final rank with the points earned.
	''' </summary>
	Private Sub ExportData()
		On Error GoTo ErrorHandler

		' Cleared so that an abort request left over from an earlier run does not stop this one.
		' The flag is only checked inside the loop, after DoEvents.
		CrashStop = False

		Dim item As Integer
		Dim TheFileName As String
		Dim Teamer As Boolean
		Dim game1side, gameKind, formatKind, posiKO As String
		Dim thisMon As Short
		Dim w, f, targ As Int32
		Dim willWrite_V As StreamWriter
		Dim fileWrite As String
		Dim RowSpanVar As Short

		Dim y1, YuBye As Short
		Dim Counter As String

		' With no files listed, nothing is created and the cursor is reset at SkipOut.
		If lstTMN.Items.Count = 0 Then
			RC = MsgBox("No tournament data to export in current directory.", MsgBoxStyle.OkOnly, GameName)
			GoTo SkipOut
		End If

		TheFileName = "temp" & Format(Now, "ddMMyy") & Format(Now, "HHmmss") & ".html"

		RC = MsgBox("This report will output as " & TheFileName & vbCrLf & vbCrLf & "Select ""File""-""Save as"" to save permanently with a meaningful name)", MsgBoxStyle.OkOnly, GameName)

		Application.DoEvents()

		Teamer = False
		formatKind = ""
		fileWrite = ""
		' 11 is the number of header columns (TOURNEY through ROSTER), so every title row spans
		' the full table.
		RowSpanVar = 11 '          * * *  variable/numeric count for game type

		willWrite_V = File.CreateText(GamePath & HTMLPath & TheFileName)
		fileWrite = ("<HTML>" & "<HEAD></HEAD>" & "<BODY>")
		willWrite_V.WriteLine(fileWrite)
		fileWrite = ("<TABLE BORDER=1 FONTSIZE=-1 BGCOLOR=#FFFFFF CELLPADDING=2>")
		willWrite_V.WriteLine(fileWrite)
		RowSpanVar = 11 '          * * *  variable/numeric count for game type

		game1side = "FINAL RESULTS for all closed Tournaments in directory " & Label2.Text

		fileWrite = "<TR>" & vbCrLf
		fileWrite = fileWrite & " <TH nowrap colspan=" & RowSpanVar & " align='center'>" & "<font size='1'>" & Trim(game1side) & "</FONT>" & "</TH>" & vbCrLf
		fileWrite = fileWrite & "</TR>"
		willWrite_V.WriteLine(fileWrite)

		For item = 0 To lstTMN.Items.Count - 1
			Application.DoEvents()
			' RC = 6 is the Yes result. On abort the writer is closed without the closing tags,
			' and the partial file is not opened.
			If CrashStop Then
				RC = MsgBox("Abort compilation?", MsgBoxStyle.YesNo, GameName)
				If RC = 6 Then
					willWrite_V.Close()
					GoTo SkipOut
				End If
			End If

			' Loads the listed file into Tourd. Files flagged by BadTMNFile are skipped, and open
			' tournaments are ignored by the test below.
			OpenTourFile(lstTMN.Items(item))

			If BadTMNFile Then Continue For
			If Tourd.Tclose Then
				' The order of calls matters here: HowMany comes from PlayList, positions are
				' loaded next, and for format 4 the modified cutoff is set before LoadTourRank
				' builds the ranking that the knockout branch reads.
				HowMany = PlayList()
				LoadPosTourd()
				If Tourd.Tsingle = 4 Then Pool.SetModCutoff(Tourd.TDefinition(6), Tourd.TDefinition(7), Brack, HowMany)
				LoadTourRank(2, Tourd.Tsingle, Brack, True)    'create ranking, players for postourney
				' Game types 1–3 are named from the GamePlay table, type 4 uses its custom text,
				' and any other type prints "Game N/A".
				If Tourd.TGameType > 0 And Tourd.TGameType < 4 Then
					gameKind = GamePlay(Tourd.TGameType)
				ElseIf Tourd.TGameType = 4 Then
					gameKind = Trim(Tourd.TGameSType)
				Else
					gameKind = "Game N/A  "
				End If

				' A Tsingle outside 1–5 matches no case and keeps the formatKind of the previous
				' tournament, which starts as "".
				Select Case Tourd.Tsingle
					Case 1 : formatKind = "Single"
					Case 2 : formatKind = "Double"
					Case 3 : formatKind = "Mixed KO"
					Case 4 : formatKind = "Modified"
					Case 5
						If Tourd.TRaceArr(3, 2) = 0 Then
							formatKind = "Open"
						Else
							formatKind = "CHIP"
						End If
				End Select

				' Teamer is Boolean, so 0 and 1 become False and True. It only decides whether the
				' knockout rows print TskillDouble in the PRIZE column.
				If Tourd.Tsingle = 5 Then
					Teamer = 0 'this tournament is for points which we collect later on GridPLAY but not chips
				ElseIf Tourd.Tcompiled(0) = 999 Then
					Teamer = 1 'this tournament is for chips
				Else
					Teamer = 0 'this tournament is for points which we collect later on GridPLAY but not chips
				End If

				'*** tournament name title
				game1side = UCase(Tourd.Tname)
				fileWrite = "<TR>" & vbCrLf
				fileWrite = fileWrite & " <TH nowrap colspan=" & RowSpanVar & " align='center'>" & "<font size='1'>" & Trim(game1side) & "</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "</TR>"
				willWrite_V.WriteLine(fileWrite)

				fileWrite = "<TH nowrap align='center'>" & "<font size='1'>TOURNEY</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>DATE</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>GAME</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>FORMAT</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>FULL NAME</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>ALIAS</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>SKILL</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>PRIZE</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>POINTS</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>POSITION</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "<TH nowrap align='center'>" & "<font size='1'>ROSTER</FONT>" & "</TH>" & vbCrLf
				fileWrite = fileWrite & "</TR>" & vbCrLf
				willWrite_V.WriteLine(fileWrite)

				' Reset for each tournament because the knockout branch fills LineUpRank by roster
				' index and counts into PlayCount.
				Array.Clear(LineUpRank, 0, LineUpRank.Length)
				PlayCount = 0
				' Format 5 splits three ways. TRanMan 4 skips the chip test and falls through to
				' the distinct-name listing. A non-zero TRaceArr(3, 2) gives the chip-out listing,
				' which ends with Continue For. Anything else also falls through to the
				' distinct-name listing.
				If Tourd.Tsingle = 5 Then
					If Tourd.TRanMan = 4 Then
						'OPEN EVENT
					ElseIf Tourd.TRaceArr(3, 2) <> 0 Then
						' Grid entry 1 is printed as "LAST STANDING". Each later real entry lowers
						' YuBye from HowMany. With HowMany 8 and entries 2–8 all real, entry 2 is
						' "# 7 OUT" and entry 8 is "# 1 OUT". Empty and bye entries are skipped
						' and take no number.
						YuBye = 0
						Counter = ""
						YuBye = HowMany
						For f = 1 To HowMany
							If Tourd.GridIDNick(f) <> "" And Tourd.GridIDNick(f) <> ByeName Then
								If f = 1 Then
									'first player is champion, case Tourd.Tclose true
									Counter = "LAST STANDING"
								Else
									YuBye = YuBye - 1
									Counter = "#" & Trim(Str(YuBye)).PadLeft(2) & " OUT"
								End If

								' Finds the roster index whose TPlayName equals the grid nickname.
								' The search stops at the first non-positive Tsex or at the match.
								For w = 1 To 64
									If Tourd.Tsex(w) <= 0 Then Exit For
									If Tourd.GridIDNick(f) = Tourd.TPlayName(w) Then Exit For
								Next

								' A skill of 999 is replaced by its type's default value in the
								' loaded Tourd before printing.
								If Tourd.Tskill(w) = 999 Then Tourd.Tskill(w) = Nothing

								fileWrite = "<TR>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.Tname & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & MakeDate(Tourd.EventDate, True, False, False) & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & gameKind & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & formatKind & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.TPlayFullName(w) & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.TPlayName(w) & "</FONT>" & "</TD>" & vbCrLf
								' When TcalcRando is 2 or less, the skill is shown through
								' WRating; otherwise the raw value is shown. SkillVar supplies the
								' label in both cases.
								If Tourd.TcalcRando <= 2 Then
									fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & SkillVar(Tourd.TcalcRando) & ": " & WRating(Tourd.Tskill(w)) & "</FONT>" & "</TD>" & vbCrLf
								Else
									fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & SkillVar(Tourd.TcalcRando) & ": " & Tourd.Tskill(w) & "</FONT>" & "</TD>" & vbCrLf
								End If
								' Chip rows carry no prize and a fixed 1 point; POSITION holds the
								' elimination label and ROSTER holds HowMany.
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & "N/A" & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & 1 & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Counter & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & HowMany & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "</TR>" & vbCrLf
								willWrite_V.WriteLine(fileWrite)
							End If
						Next
						Continue For
					End If

					' HoldName keeps the names already written, so a name that appears more than
					' once in TPlayName produces a single row. It is checked by a linear search
					' over the first holdCount entries.
					Dim HoldName(64) As String 'recording players names
					Dim holdCount As Short = 0
					For targ = 1 To 64
						HoldName(targ) = ""
					Next
					For w = 1 To 64
						If Tourd.Tsex(w) <= 0 Then Exit For
						For targ = 1 To holdCount
							If HoldName(targ) = Tourd.TPlayName(w) Then GoTo NextPlayer
						Next
						holdCount = holdCount + 1
						HoldName(holdCount) = Tourd.TPlayName(w)

						If Tourd.Tskill(w) = 999 Then Tourd.Tskill(w) = Nothing

						fileWrite = "<TR>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.Tname & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & MakeDate(Tourd.EventDate, True, False, False) & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & gameKind & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & formatKind & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.TPlayFullName(w) & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.TPlayName(w) & "</FONT>" & "</TD>" & vbCrLf
						If Tourd.TcalcRando <= 2 Then
							fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & SkillVar(Tourd.TcalcRando) & ": " & WRating(Tourd.Tskill(w)) & "</FONT>" & "</TD>" & vbCrLf
						Else
							fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & SkillVar(Tourd.TcalcRando) & ": " & Tourd.Tskill(w) & "</FONT>" & "</TD>" & vbCrLf
						End If
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & "N/A" & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & 1 & "</FONT>" & "</TD>" & vbCrLf
						' Reachable with a non-zero TRaceArr(3, 2) only when TRanMan is 4, because
						' otherwise the chip branch above has already continued to the next file.
						If Tourd.TRaceArr(3, 2) <> 0 Then
							fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & "SCOTCH CHIP" & "</FONT>" & "</TD>" & vbCrLf
						Else
							fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & "OPEN EVENT" & "</FONT>" & "</TD>" & vbCrLf
						End If
						fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & HowMany & "</FONT>" & "</TD>" & vbCrLf
						fileWrite = fileWrite & "</TR>" & vbCrLf
						willWrite_V.WriteLine(fileWrite)
NextPlayer:
					Next
				Else
					' For each roster player, takes the lowest HistRankPosX value found in the
					' qualifying bracket slots from HistFirstRootVisible to 511 where the nickname
					' matches. BestRank starts at 22, which is past the 21 ranks printed below, so
					' a player never found in those slots gets no row.
					For w = 1 To 128 'get total players w
						If Tourd.Tsex(w) <= 0 Then Exit For
						PlayCount = PlayCount + 1
						BestRank = 22
						For targ = HistFirstRootVisible To 511
							If Tourd.GridPos(targ) = 6 Or targ = 255 Or targ = 256 Or targ = 511 Or targ = 510 Then
								If Tourd.TPlayName(w) = Tourd.GridIDNick(targ) Then
									Dumass = HistWhoIs(CShort(targ))
									If HistRankPosX(WhoIsXTop) < BestRank Then BestRank = HistRankPosX(WhoIsXTop)
								End If
							End If
						Next
						LineUpRank(w) = BestRank
					Next
					posiKO = ""
					thisMon = 0
					w = 0
					' Ranks 1 to 21 are printed in order, so the rows come out sorted by
					' placement, and players sharing a rank keep roster order. If no position maps
					' to a rank, posiKO, thisMon and w keep the values from the previous rank.
					For targ = 1 To 21
						For f = 1 To 21
							If HistRankPosX(f) = targ Then
								posiKO = HistPosiMOD(f)
								' "WINNER" counts as place 1. Any other label goes through Val,
								' which takes its leading number, so "5" gives 5. That number
								' indexes RTpointEarned, and w, reused here, holds the points.
								thisMon = IIf(HistPosiMOD(f) = "WINNER", 1, Val(HistPosiMOD(f)))
								w = RTpointEarned(thisMon)
								Exit For
							End If
						Next
						For y1 = 1 To PlayCount
							If LineUpRank(y1) = targ Then
								If Tourd.Tskill(y1) = 999 Then Tourd.Tskill(y1) = Nothing
								fileWrite = "<TR>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.Tname & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & MakeDate(Tourd.EventDate, True, False, False) & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & gameKind & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & formatKind & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.TPlayFullName(y1) & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Tourd.TPlayName(y1) & "</FONT>" & "</TD>" & vbCrLf
								If Tourd.TcalcRando <= 2 Then
									fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & SkillVar(Tourd.TcalcRando) & ": " & WRating(Tourd.Tskill(y1)) & "</FONT>" & "</TD>" & vbCrLf
								Else
									fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & SkillVar(Tourd.TcalcRando) & ": " & Tourd.Tskill(y1) & "</FONT>" & "</TD>" & vbCrLf
								End If
								If Teamer = True Then
									' Chip tournaments print TskillDouble with two decimals, so
									' 12.5 appears as "12.50".
									fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & Format(Tourd.TskillDouble(y1), "0.00") & "</FONT>" & "</TD>" & vbCrLf
								Else
									fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & "N/A" & "</FONT>" & "</TD>" & vbCrLf
								End If

								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & w & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & posiKO & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "<TD nowrap align='center'>" & "<font size='1'>" & HowMany & "</FONT>" & "</TD>" & vbCrLf
								fileWrite = fileWrite & "</TR>" & vbCrLf
								willWrite_V.WriteLine(fileWrite)
							End If
						Next
					Next
				End If 'Open TYPE
			End If
		Next item

		fileWrite = "</TABLE></BODY>" & "</HTML>"
		willWrite_V.WriteLine(fileWrite)
		willWrite_V.Close()
		Me.Cursor = Cursors.Default

		RunShellExecute("open", GamePath & HTMLPath & TheFileName, 0&, 0&, 1)
		Application.DoEvents()

		Exit Sub

' Reached on an empty list or an accepted abort; only the cursor is restored.
SkipOut:
		Me.Cursor = Cursors.Default
		Exit Sub

ErrorHandler:
		ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
		Resume Next
	End Sub

	Private Sub lblHtml3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHtml3.Click
		Call ExportData()
	End Sub

	''' <summary>
	''' CheckedChanged fires on both the button being checked and the one being cleared. Acting only
	''' when Checked is true lets each handler show its own panel and hide the other.
	''' </summary>
	Private Sub OptSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSingle.CheckedChanged
		If OptSingle.Checked Then
			panND.Visible = True
			panNDD.Visible = False
		End If
	End Sub
	Private Sub OptDouble_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDouble.CheckedChanged
		If OptDouble.Checked Then
			panNDD.Visible = True
			panND.Visible = False
		End If
	End Sub
	Private Sub LabREADME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabREADME.Click
		RC = MsgBox("The points allocation for the Modified-format is using the same range as the Single format.  This is required since the Modified ranges vary based on the bracket size in use, which in turn is based on the number of participants." & vbCrLf & vbCrLf & "For example; Position 5->8 on a 32-Modified are at the same level, while on a 16-Modified 5->6 and 7->8 are at two different level.  In this example, all Modified final positions 5 to 8 are credited the same amount of points, as per the ""Single & Modified"" table.", MsgBoxStyle.OkOnly, GameName)
	End Sub

	''' <summary>
	''' Copies each registered player's GridPlay points into the ticket field of Tour.TWagerCity.
	''' The grand total, including the tickets already bought, may not exceed 2500. Nothing is
	''' copied once the draw has happened (TRandoBreak &gt; 0).
	''' </summary>
	Private Sub labBR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labBR.Click
		Dim band, kid As Short
		Dim founded As Boolean = False
		Dim accu As Short = 0

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Application.DoEvents()

		If Tour.TRandoBreak > 0 Then
			Me.Cursor = System.Windows.Forms.Cursors.Default
			RC = MsgBox("The " & Tour.Tweb & " has already been draw, you can no longer modify the participation-ticket logged at the time of the draw.  To regain access to this feature, you must ""Reset"" the " & Tour.Tweb & " draw in Setup.", MsgBoxStyle.OkOnly, GameName)
			Exit Sub
		End If

		Dim selectedWait As Short, accumWait As Short = 0
		' Starts the running total from bought tickets only, summed over the List2 entries with
		' 1-based band. Earlier earned tickets are not counted, because each run replaces them.
		For band = 1 To Module1.frmtour.List2.Items.Count
			accumWait = accumWait + Tour.TBreakBought(band)
		Next

		For band = 1 To 128
			If Tour.Tsex(band) > 0 Then
				founded = False
				For kid = 0 To GridPlay.Items.Count - 1
					' Matches the trimmed alias against characters 1–12 of every GridPlay row.
					' Every matching row is applied in turn, so with duplicate rows the last one
					' sets the stored value.
					If Trim(Tour.TPlayName(band)) = Trim(Mid(GridPlay.Items(kid), 1, 12)) Then
						selectedWait = Val(Trim(Mid(GridPlay.Items(kid), 39, 5)))
						' The limit is checked before adding. On overflow, the whole issue is
						' voided at SkipIt, including players already updated in this pass.
						If (accumWait + selectedWait) > 2500 Then
							RC = MsgBox("The maximum number of " & Tour.Tweb & " tickets issued per event is 2500.  Cannot issue participation tickets as it would exceed the limit.  All participation tickets have been voided and reset to 0, aborting...", MsgBoxStyle.OkOnly, GameName)
							GoTo SkipIt
						End If
						accu = accu + selectedWait
						accumWait = accumWait + selectedWait
						founded = True
						' Keeps at most the first 25 characters and appends the count as five
						' digits, so 42 is stored as "00042". A shorter prefix is not padded.
						Tour.TWagerCity(band) = Mid(Tour.TWagerCity(band), 1, 25) & Format(selectedWait, "00000")
					End If
				Next
				' A registered player with no GridPlay row gets "00000".
				If founded = False Then Tour.TWagerCity(band) = Mid(Tour.TWagerCity(band), 1, 25) & "00000"
			Else
				Exit For
			End If
		Next
		GoTo SkipExit

SkipIt:
		' Zeroes the ticket suffix of every registered player up to the first empty slot. This
		' undoes any partial issue before the eraser is shown.
		For band = 1 To 128
			If Tour.Tsex(band) > 0 Then
				Tour.TWagerCity(band) = Mid(Tour.TWagerCity(band), 1, 25) & "00000"
			Else
				Exit For
			End If
		Next
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Application.DoEvents()
		picErase.Visible = True
		Exit Sub

SkipExit:
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Application.DoEvents()
		picErase.Visible = True

		' accu counts only the tickets issued in this run, not the bought tickets included in the
		' limit check.
		RC = MsgBox(accu & " participation-tickets have been issued (or updated) for all currently registered players in tournament " & UCase(Trim(Tour.Tname)) & ".  The participation-tickets issued are displayed on the red-ticket icon, left of """ & Tour.Tweb & """ on the player's card in tournament setup.  If the red-ticket icon is not visible, no participation ticket have been compile for this player, repeat this step)." & vbCrLf & vbCrLf &
		"You may repeat this step as often as you want if more players are added to the roster.  Re-compiling does not add to previous issue, it simply refreshes." & vbCrLf & vbCrLf &
		"NOTE: The maximum tickets that can be issued (Paid + Earned) for 1 single event is 2500.  Once the brackets are loaded and the tournament is in progress, OR the " & Tour.Tweb & " has been ""Draw"", this step is no longer available.  To clear all participation-tickets issued from this tournament, hit the eraser.", MsgBoxStyle.OkOnly, GameName)
	End Sub

End Class
