Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Pool

#Region "Printing"

    Private PrintPreviewDialog1 As New PrintPreviewDialog
    Private PrintDialog1 As New PrintDialog
    ' Text reports: the title over the body (StringToPrint) and whether the larger font may be used.
    Private ReportTitle As String = ""
    Private ReportLarge As Boolean = False
    ' Score card: the two aliases on the card.
    Private CardAlias1 As String = ""
    Private CardAlias2 As String = ""
    ''' <summary>
    ''' Set by PrintFlyer just before printing and read by FlyerPage; when it is Nothing the flyer
    ''' is drawn without the QR block and its caption.
    ''' </summary>
    Private FlyerQR As Image
    ''' <summary>
    ''' Page counter for TextPage. SendToPrinter sets it to 0, TextPage adds one on each page, and
    ''' TextPage sets it back to 0 after the last page so a second rendering of the same document
    ''' starts again at page 1.
    ''' </summary>
    Private PageNum As Short = 0

    ' Hands PrintDocument1 to a page handler on the given paper, then previews it (PreviewOnly) or prints it
    ' on the printer picked in the print dialog, the way frmPoints and frmHistory print.
    Private Sub SendToPrinter(ByVal Handler As PrintPageEventHandler, ByVal Paper As PaperKind, ByVal Landscape As Boolean)
        ' The Finally below removes the page handler on every path, including a paper-size
        ' failure, so PrintDocument1 never keeps the handler of an earlier report. Removing a
        ' handler that was never added does nothing.
        Try
            Application.DoEvents()
            PageNum = 0
            Dim ps As PaperSize = Nothing
            ' The first size the current printer offers whose RawKind equals the requested
            ' PaperKind value is used.
            For Each p As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                If p.RawKind = Paper Then ps = p : Exit For
            Next
            ' When no size matches, the exception goes to the Catch below, which shows its
            ' message, and nothing is previewed or printed.
            If ps Is Nothing Then
                Throw New Exception("The current printer does not support the selected paper size.")
            End If
            Dim m As New Margins
            ' Margins are in hundredths of an inch: 0.3 inch at top and bottom and 0.4 inch at the
            ' sides. The page handlers lay everything out inside e.MarginBounds, which comes from
            ' these values, so changing them moves every report.
            m.Top = 30 : m.Left = 40 : m.Right = 40 : m.Bottom = 30
            PrintDocument1.DefaultPageSettings.Margins = m
            PrintDocument1.DefaultPageSettings.Landscape = Landscape
            PrintDocument1.DefaultPageSettings.PaperSize = ps
            FontTime = FontA6 : FontTimeSM = FontA5
            ' The handler stays attached only for the length of this call, so the same
            ' PrintDocument1 can carry a text page, a bracket, a card or a flyer from one call to
            ' the next.
            AddHandler PrintDocument1.PrintPage, Handler
            If PreviewOnly Then
                PrintPreviewDialog1.Document = PrintDocument1
                PrintPreviewDialog1.TopMost = True
                ' Mono's preview has a ToolBar whose Print button prints nothing: the document goes to the printer here.
                For Each bar As ToolBar In PrintPreviewDialog1.Controls.OfType(Of ToolBar)()
                    ' The handler is removed before it is added again. Without that, every earlier
                    ' preview would leave one more handler on the toolbar, and one click on Print
                    ' would print the document that many times.
                    RemoveHandler bar.ButtonClick, AddressOf PreviewPrint : AddHandler bar.ButtonClick, AddressOf PreviewPrint
                Next
                ' ShowDialog blocks until the preview is closed. The page handler stays attached
                ' for that whole time, so PreviewPrint can still render the pages.
                PrintPreviewDialog1.ShowDialog()
            Else
                PrintDialog1.Document = PrintDocument1
                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    ' The printer picked in the dialog is copied onto the document only when
                    ' UseNewPrinterNameSetting is on.
                    If UseNewPrinterNameSetting Then PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                    ' A StandardPrintController sends the pages without the progress window that
                    ' the default controller shows.
                    PrintDocument1.PrintController = New StandardPrintController
                    PrintDocument1.Print()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            RemoveHandler PrintDocument1.PrintPage, Handler
        End Try
    End Sub

    ' The preview's Print button under Mono. Mono's preview leaves its own controller on the document, so the pages
    ' go to the printer through a standard one, here and after the print dialog.
    Private Sub PreviewPrint(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        ' Only the first button of the toolbar prints; clicks on the other buttons return here
        ' without doing anything.
        If CType(sender, ToolBar).Buttons.IndexOf(e.Button) <> 0 Then Exit Sub
        PrintDocument1.PrintController = New StandardPrintController
        ' Print runs the attached page handler from the start again. This is why TextPage restores
        ' StringToPrint and PageNum after its last page.
        PrintDocument1.Print()
    End Sub

    ' Tournament lines at the head of every report.
    Private Function ReportHead() As String
        ' Three lines: the tournament name, its format, and the draw date @ time. TextPage,
        ' BracketPage and CardPage draw it at the top of their pages.
        Return Trim(Tour.Tname) & vbCrLf & ReturnFormat() & vbCrLf & ReturnDrawDate() & " @ " & ReturnDrawTime()
    End Function

    ' Prints Body under Title, page after page, on letter paper.
    Private Sub TextReport(ByVal Title As String, ByVal Body As String, ByVal Large As Boolean)
        ' A page handler receives only sender and e, so the title, the font choice and the body
        ' are passed to TextPage through these fields.
        ReportTitle = Title
        ReportLarge = Large
        StringToPrint = Body
        ' An empty StrToPrintBU makes TextPage back up this new body on its first page. Without
        ' this, the text of an earlier report could be restored after the last page.
        StrToPrintBU = ""
        SendToPrinter(AddressOf TextPage, PaperKind.Letter, False)
    End Sub

    ' Page of a text report: hall and "powered by" above, the logo, the tournament and the title, then as much
    ' of StringToPrint as the page holds; the rest goes on the next page. The lines above it are not clipped to
    ' their boxes: on the printer Mono draws text larger than the page's units that the boxes' clip keeps.
    Private Sub TextPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' An error in any drawing step is reported through ErrorNotice, and Resume Next carries
        ' the page on from the following statement.
        On Error GoTo ErrHand
        Dim ff As New StringFormat(StringFormatFlags.NoClip), r As Rectangle = e.MarginBounds
        Dim drawRect As RectangleF, s As String, Fitted As Integer, Lines As Integer
        ' Courier10 is used only when the report asked for the large font and MiscBool(10) is set;
        ' every other case gets Courier8.
        Dim aFont As Font = IIf(ReportLarge And Setting.MiscBool(10), Courier10, Courier8)
        ' The backup is taken only when it is empty, that is on the first page of a run, before
        ' StringToPrint starts being cut down page by page.
        If StrToPrintBU = "" Then StrToPrintBU = StringToPrint
        PageNum += 1
        ' The top 80 units hold two blocks over the same box: the hall address on the left and the
        ' "powered by" block with the page number on the right.
        drawRect = New RectangleF(r.Left, r.Top, r.Width, 80)
        ff.Alignment = StringAlignment.Near
        s = Trim(MyHall.Hall) & vbCrLf & Trim(MyHall.HStreet) & vbCrLf & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & "Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & Trim(MyHall.Hemail)
        e.Graphics.DrawString(s, FontA8B, Brushes.Black, drawRect, ff)
        ff.Alignment = StringAlignment.Far
        e.Graphics.DrawString("Powered by " & GameName & vbCrLf & "www." & PubWebName & vbCrLf & "Page " & PageNum, FontSM6, Brushes.Black, drawRect, ff)
        ' The logo is centred, 234 wide and 60 high. On letter portrait paper the margin width is
        ' 850 − 80 = 770 with Left 40, so the logo starts at (770 − 234) / 2 + 40 = 308.
        If imaLogo.BackgroundImage IsNot Nothing Then e.Graphics.DrawImage(imaLogo.BackgroundImage, New RectangleF((r.Width - 234) / 2 + r.Left, r.Top, 234, 60))
        ff.Alignment = StringAlignment.Center
        ' The head and the title sit in a centred block from 85 to 155 below the top margin, just
        ' above the body box.
        e.Graphics.DrawString(ReportHead() & vbCrLf & ReportTitle, FontA10B, Brushes.Black, New RectangleF(r.Left, r.Top + 85, r.Width, 70), ff)
        ff.Alignment = StringAlignment.Near
        ' Clearing the flags removes NoClip, so the body is clipped to its box. Word trimming
        ' makes the measured piece end at a word boundary instead of inside a word.
        ff.FormatFlags = 0
        ff.Trimming = StringTrimming.Word
        drawRect = New RectangleF(r.Left, r.Top + 160, r.Width, r.Height - 160)
        ' The body is measured against a box one line of aFont shorter than the box it is drawn
        ' in, so the last fitted line is not cut off. Fitted returns how many characters of
        ' StringToPrint fit. On letter portrait the body box is 1040 − 160 = 880 high, less one
        ' line.
        e.Graphics.MeasureString(StringToPrint, aFont, New SizeF(r.Width, r.Height - 160 - aFont.GetHeight(e.Graphics)), ff, Fitted, Lines)
        ' Only the fitted prefix is drawn, and it is drawn into the full-height body box.
        e.Graphics.DrawString(StringToPrint.Substring(0, Fitted), aFont, Brushes.Black, drawRect, ff)
        ' What is left becomes StringToPrint for the next PrintPage call. An empty body gives
        ' Fitted 0, which equals its length 0, so a single page is printed with the head only.
        If Fitted < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(Fitted)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' The whole text again, so the preview can draw the document once more.
            StringToPrint = StrToPrintBU
            ' PageNum goes back to 0 so a redraw of the preview, or a Print from the preview,
            ' numbers its pages from 1 again.
            PageNum = 0
        End If
        Exit Sub
ErrHand:
        ErrorNotice(Err.Number, "TextPage")
        Resume Next
    End Sub

    ' Roster lines 1.. up to the first empty one.
    Private Function RosterCount() As Short
        Dim i As Short
        For i = 1 To 128
            If Trim(Tour.TPlayName(i)) = "" Then Exit For
        Next
        Return i - 1
    End Function

    ' Name of roster line i as the reports show it; with "hide alias" only the full name.
    Private Function ShownName(ByVal i As Short) As String
        ' Without MiscBool(5) the result is the alias followed by the full name in brackets, or
        ' just the alias when the full name is blank.
        If Setting.MiscBool(5) Then Return Trim(Tour.TPlayFullName(i))
        Return Trim(Tour.TPlayName(i)) & IIf(Trim(Tour.TPlayFullName(i)) <> "", " (" & Trim(Tour.TPlayFullName(i)) & ")", "")
    End Function

    Private Function SkillOf(ByVal i As Short) As String
        ' A skill from 0 to 10 is shown as its WRating text, but only while TcalcRando is 2 or
        ' less. Any other value is shown as the plain number.
        If Tour.Tskill(i) >= 0 And Tour.Tskill(i) <= 10 And Tour.TcalcRando <= 2 Then Return Trim(WRating(Tour.Tskill(i)))
        Return CStr(Tour.Tskill(i))
    End Function

    ' Played games of the bracket: winner, loser, the score ("" when no score was entered) and the game.
    Private Function PlayedGames() As List(Of String())
        ' Tsingle 5 is the round robin, which has no bracket games; PrintResults reads its matches
        ' through RobinGames instead.
        If Tour.Tsingle = 5 Then Return New List(Of String())
        ' The score is shown only when m(2) is above 0. For example, m = {"A", "B", 5, 3, 12}
        ' gives {"A", "B", "5-3", "12"}.
        Return PlayedMatches().Select(Function(m) New String() {m(0), m(1), IIf(m(2) > 0, m(2) & "-" & m(3), ""), CStr(m(4))}).ToList()
    End Function

    ' Games with both players and no result yet, with the time/table label of the bracket.
    Private Function PendingGames() As List(Of String())
        Dim L As New List(Of String()), t As Short, p As Short
        For Each t In GameTops()
            p = Partner(t)
            ' A game is pending when both of its slots are filled, neither slot is a bye and the
            ' game is not done yet. The time label's line breaks become spaces so it fits in a
            ' single line or table cell.
            If Filled(t) And Filled(p) And Not IsBye(t) And Not IsBye(p) And Not GameDone(t) Then
                L.Add(New String() {CStr(GameID(t)), Trim(PlayRoot(t).Text), Trim(PlayRoot(p).Text), Trim(Replace(PlayTime(TimeLabel(t)).Text, vbCrLf, " "))})
            End If
        Next
        Return L
    End Function

    ' Final places of the players: rank band, alias, line; the players still in play come last.
    Private Function Ranking() As List(Of String())
        Dim L As New List(Of String()), i As Short, s As Short, Last As Short, Band As String, Order As Short
        ' For bracket types 1 to 4, LoadTourRank runs first, before RankPosX is read below.
        If Tour.Tsingle >= 1 And Tour.Tsingle <= 4 Then LoadTourRank(1, Tour.Tsingle, Bk)
        For i = 1 To RosterCount()
            ' Slots are scanned in ascending order, so Last ends up as the highest visible slot
            ' that holds the player's alias.
            Last = 0
            ' Modified: the landing round (above 256) is played before the winners' rounds from FirstRootPast493 to 255.
            For s = 1 To 511
                If Trim(PlayRoot(s).Text) = Trim(Tour.TPlayName(i)) And PlayRoot(s).Visible And Not (Tour.Tsingle = 4 And Last >= FirstRootPast493 And Last <= 255 And s > 255) Then Last = s
            Next
            ' A roster line whose alias is in no visible slot is left out of the ranking.
            If Last = 0 Then Continue For
            ' Reaching slot 511, or a filled slot 255 in types 1 and 4, gives the WINNER band with
            ' order 0.
            If Last = 511 Or (Last = 255 And (Tour.Tsingle = 1 Or Tour.Tsingle = 4) And Filled(255)) Then
                Band = "WINNER" : Order = 0
            ElseIf GameDone(TopOf(Last)) Then
                ' The player's last game is done, so they went out there. The band is the text
                ' WhoIs returns. The order comes from RankPosX of the WhoIsXTop that this WhoIs
                ' call leaves behind, or from GetRankMOD when RankPosX is 0, or 99 when WhoIsXTop
                ' is 0.
                Band = WhoIs(Last, 0, False, False, False)
                Order = IIf(WhoIsXTop > 0, IIf(RankPosX(WhoIsXTop) > 0, RankPosX(WhoIsXTop), GetRankMOD(WhoIsXTop)), 99)
            Else
                Band = "In play" : Order = 100
            End If
            ' The order is formatted as three digits so the text sort works like a numeric one:
            ' "005" comes before "012", whereas "5" would sort after "12".
            L.Add(New String() {Format(Order, "000"), Band, Trim(Tour.TPlayName(i)), CStr(i)})
        Next
        ' LINQ OrderBy is stable, so players with the same order keep their roster order.
        Return L.OrderBy(Function(x) x(0)).ToList()
    End Function

    ' Matches of a round robin round: player, player, winner, score.
    Private Function RobinGames(ByVal r As Short) As List(Of String())
        Dim L As New List(Of String()), s As Short, g As Short
        ' For the round in play, KeepRound runs before the grid is read. Other rounds are read as
        ' TourRR already holds them.
        If r = RoundInPlay Then KeepRound()
        ' Grid slots come in pairs. Slots s and s + 1 are the two players of game g = (s + 1) \ 2,
        ' and that game's winner is in slot 128 + g. For example, s = 5 gives g = 3, with the
        ' players in slots 5 and 6 and the winner in slot 131. A pair with an empty side is
        ' skipped.
        For s = 1 To PassUboundWheel Step 2
            g = (s + 1) \ 2
            If Trim(TourRR.GridIDNick(r, s)) <> "" And Trim(TourRR.GridIDNick(r, s + 1)) <> "" Then
                L.Add(New String() {Trim(TourRR.GridIDNick(r, s)), Trim(TourRR.GridIDNick(r, s + 1)), Trim(TourRR.GridIDNick(r, 128 + g)), IIf(TourRR.TWinScore(r, g) > 0, TourRR.TWinScore(r, g) & "-" & TourRR.TLoseScore(r, g), "")})
            End If
        Next
        Return L
    End Function

    Private Function RobinRoundText(ByVal r As Short) As String
        ' Every round's header uses TRobinName(1), whatever the value of r. In the lines below,
        ' names are padded to 14 characters but longer names are not cut. A game with no winner
        ' yet reads "in play".
        Dim s As String = "Round #" & r & IIf(Trim(TourRR.TRobinName(1)) <> "", " - " & Trim(TourRR.TRobinName(1)), "") & vbCrLf
        For Each g As String() In RobinGames(r)
            s &= "  " & g(0).PadRight(14) & " vs " & g(1).PadRight(14) & IIf(g(2) = "", "  in play", "  Winner: " & g(2).PadRight(14) & " " & g(3)) & vbCrLf
        Next
        Return s & vbCrLf
    End Function

    ' Writes an HTML page into the HTML folder, as DataOut does, and opens it.
    Private Sub WriteHTML(ByVal FileOnly As String, ByVal Title As String, ByVal Table As String)
        Dim Outfile As StreamWriter
        Try
            ' CreateText replaces any file of the same name. The page is opened only after Close,
            ' so the file is complete when it is opened.
            Outfile = File.CreateText(GamePath & HTMLPath & FileOnly)
            Outfile.WriteLine("<HTML><HEAD><TITLE>" & Trim(Tour.Tname) & " - " & Title & "</TITLE></HEAD><BODY>")
            Outfile.WriteLine("<P align='center'><font size='4'>" & Trim(Tour.Tname) & "</FONT><BR>" & ReturnFormat() & "<BR>" & ReturnDrawDate() & " @ " & ReturnDrawTime() & "<BR>" & Trim(MyHall.Hall) & "<BR><B>" & Title & "</B></P>")
            Outfile.WriteLine(Table)
            Outfile.WriteLine("</BODY></HTML>")
            Outfile.Close()
            RunShellExecute("open", GamePath & HTMLPath & FileOnly, 0, 0, SW_SHOWNORMAL)
            Application.DoEvents()
        Catch ex As Exception
            ErrorNotice(Err.Number, "WriteHTML")
        End Try
    End Sub

    Private Function HTMLRow(ByVal ParamArray Cells() As String) As String
        Dim s As String = "<TR>"
        For Each c As String In Cells
            ' A blank cell becomes &nbsp so the cell still draws its border. Cell text goes in
            ' unchanged, which lets the header cells carry <B> tags.
            s &= "<TD nowrap><font size='2'>" & IIf(Trim(c) = "", "&nbsp", c) & "</FONT></TD>"
        Next
        Return s & "</TR>" & vbCrLf
    End Function

    Private Function HTMLTable(ByVal Head As String, ByVal Rows As String) As String
        Return "<TABLE align='center' BORDER=1 FONTSIZE=2 CELLPADDING=2>" & Head & Rows & "</TABLE>"
    End Function

    Public Sub AttendanceHTMLout()
        Dim i As Short, Rows As String = ""
        For i = 1 To RosterCount()
            ' The check-in flag is character 35 of TWagerNote. Padding the note with 35 spaces
            ' gives Mid a character even for short notes, so a note of "abc" reads OUT.
            Rows &= HTMLRow(Trim(Tour.TPlayFullName(i)), Trim(Tour.TPlayName(i)), IIf(Mid(Tour.TWagerNote(i) & Space(35), 35, 1) = "1", "IN", "OUT"), GetContact(Trim(Tour.TPlayName(i)), False, False, False, False, True), DolSign & Format(Mydue(i, False), "0.00"))
        Next
        WriteHTML("Attendance.html", "Attendance Check-In", HTMLTable(HTMLRow("<B>Name</B>", "<B>Alias</B>", "<B>Check-In</B>", "<B>Contact</B>", "<B>Due</B>"), Rows))
    End Sub

    ' Standings of the round robin over all rounds played: wins and losses.
    Public Function BuildHTMLRR(ByVal b1 As Boolean, ByVal b2 As Boolean) As String
        Dim Wins As New Dictionary(Of String, Integer()), r As Short, Rows As String = "", Key As String
        ' The rounds run to RobinRound × TPointsSysCurrentSPIN, where a SPIN of 0 counts as 1. For
        ' example, RobinRound 5 with SPIN 2 reads 10 rounds.
        For r = 1 To RobinRound * Math.Max(TourRR.TPointsSysCurrentSPIN, 1)
            For Each g As String() In RobinGames(r)
                ' Both players get an entry before any result is counted, so a player with no
                ' finished game still shows up as 0–0.
                For Each Key In New String() {g(0), g(1)}
                    If Not Wins.ContainsKey(Key) Then Wins(Key) = New Integer() {0, 0}
                Next
                If g(2) <> "" Then
                    Wins(g(2))(0) += 1
                    ' The loser is whichever of the two players is not the winner. Entries are
                    ' keyed by the alias text.
                    Wins(IIf(g(2) = g(0), g(1), g(0)))(1) += 1
                End If
            Next
        Next
        ' Most wins come first; among equal wins, fewer losses come first.
        For Each Key In Wins.Keys.OrderByDescending(Function(k) Wins(k)(0)).ThenBy(Function(k) Wins(k)(1))
            Rows &= HTMLRow(Key, CStr(Wins(Key)(0)), CStr(Wins(Key)(1)))
        Next
        Return HTMLTable(HTMLRow("<B>Player</B>", "<B>Won</B>", "<B>Lost</B>"), Rows)
    End Function

    ' Matches of the CHIP session as its log holds them (Tour's match arrays from 257 on): the page of the HTML
    ' folder (the print window offers HTML only), or ResultList for the upload (count first).
    Public Sub CHIPOut(ByVal ToPrint As Boolean, ByVal ToUpload As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean)
        Dim n As Short, Cnt As Short = 0, Rows As String = "", x() As String
        ' The log is read from match 257 and stops at the first entry whose TWinScore is 0.
        For n = 257 To CShort(MatchStartDimension)
            If Tour.TWinScore(n) = 0 Then Exit For
            ' Characters 1–42 hold the Played text and the fields after character 42 are
            ' comma-separated. The four extra commas make sure x has indices 1 to 4 even when
            ' there are fewer fields: an empty tail splits into five empty strings.
            x = Split(Mid(Tour.MachStartAt(n), 43) & ",,,,", ",")
            Cnt += 1
            Rows &= HTMLRow(CStr(Cnt), Trim(Mid(Tour.MachStartAt(n), 1, 42)), x(1), x(2), IIf(Tour.TWinScore(n) > 0, x(3) & "-" & x(4), ""))
        Next
        Rows = HTMLTable(HTMLRow("<B>#</B>", "<B>Played</B>", "<B>Winner</B>", "<B>Loser</B>", "<B>Score</B>"), Rows)
        If ToUpload Then
            ' The count comes first, padded to three characters: Str(7) gives " 7", Trim makes it
            ' "7", and PadLeft makes it "  7".
            ResultList = Trim(Str(Cnt)).PadLeft(3, " ") & Rows
        ElseIf ToPrint Then
            WriteHTML("Results.html", "Results", Rows)
        End If
    End Sub

    ' Standings of the CHIP session: players with chips by chips left, then the eliminated, last out first.
    ' (True, "") builds RankList, (False, "") the page of the HTML folder; with an alias its chips for the web list.
    Public Function CHIPresultsOUT(ByVal ToRankList As Boolean, ByVal TheAlias As String, ByVal b3 As Boolean) As String
        Dim L As Short, Rows As String = "", Order As New List(Of Short)
        If Trim(TheAlias) <> "" Then
            ' With an alias, only that player's status is returned, after "|". The result is ""
            ' when the alias is on no roster line or when no chips were issued to that player.
            L = LineOf(TheAlias)
            If L = 0 Or ChipIssued(L) = 0 Then Return ""
            Return "|" & IIf(ChipOutOrder(L) > 0, "ELIMINATED", ChipLeft(L) & "/" & ChipIssued(L) & " " & ChipName & "(s)")
        End If
        For L = 1 To 128
            If ChipIssued(L) > 0 Then Order.Add(L)
        Next
        ' False sorts before True, so players still holding chips come first, with the most chips
        ' left at the top. Eliminated players follow with the highest out order first. For
        ' example, players holding 5 and 2 chips and players out 1st and 3rd are listed 5, 2, out
        ' 3rd, out 1st.
        For Each L In Order.OrderBy(Function(k) ChipOutOrder(k) > 0).ThenByDescending(Function(k) IIf(ChipOutOrder(k) > 0, ChipOutOrder(k), ChipLeft(k)))
            Rows &= HTMLRow(Trim(Tour.TPlayName(L)), Trim(Tour.TPlayFullName(L)), IIf(ChipOutOrder(L) > 0, "ELIMINATED", ChipLeft(L) & "/" & ChipIssued(L)))
        Next
        Rows = HTMLTable(HTMLRow("<B>Player</B>", "<B>Name</B>", "<B>" & ChipName & "s</B>"), Rows)
        If ToRankList Then
            RankList = Rows
        Else
            WriteHTML("Ranking.html", "Current Ranking", Rows)
        End If
        Return Rows
    End Function

    ' Roster for the upload (RosterList): line, name, skill.
    Public Sub GetPlayerListString(ByVal b As Boolean)
        Dim i As Short, Rows As String = ""
        For i = 1 To RosterCount()
            Rows &= HTMLRow(CStr(i), ShownName(i), SkillOf(i))
        Next
        ' The three-character count in front of the table is the part RoosterHTMLout removes with
        ' Mid(RosterList, 4).
        RosterList = Trim(Str(RosterCount())).PadLeft(3, " ") & HTMLTable(HTMLRow("<B>#</B>", "<B>Player</B>", "<B>Skill</B>"), Rows)
    End Sub

    ' Ranking for the upload (RankList); with ForTop8 the first eight places go into first8/first8Line.
    Public Sub GetRankString(ByVal ForTop8 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Dim i As Short = 0, Rows As String = ""
        ' Every call resets the eight places to the "Not set " placeholder so places from an
        ' earlier ranking do not remain.
        For i = 1 To 8
            first8(i) = "Not set " : first8Line(i) = 0
        Next
        i = 0
        For Each p As String() In Ranking()
            Rows &= HTMLRow(p(1), p(2), Trim(Tour.TPlayFullName(CShort(p(3)))))
            i += 1
            ' i counts every row, including "In play" rows, so only the first eight rows can set a
            ' place, and an in-play row among them keeps the placeholder at its index.
            If ForTop8 And i <= 8 And p(1) <> "In play" Then first8(i) = p(2) : first8Line(i) = CShort(p(3))
        Next
        RankList = HTMLTable(HTMLRow("<B>Rank</B>", "<B>Player</B>", "<B>Name</B>"), Rows)
    End Sub

    ' Schedule of the games to play (SchedList); the HTML page goes into the HTML folder.
    Public Sub GetSchedString(ByVal ToFile As Boolean)
        Dim Rows As String = ""
        For Each g As String() In PendingGames()
            Rows &= HTMLRow("Match " & g(0), g(1) & " vs " & g(2), g(3))
        Next
        SchedList = HTMLTable(HTMLRow("<B>Match</B>", "<B>Players</B>", "<B>Time / " & CapIt(GameApparatus) & "</B>"), Rows)
        If ToFile Then WriteHTML("Schedule.html", "Match Scheduling", SchedList)
    End Sub

    ' The hall's "My Online Space" page, once its organization info is published.
    Public Sub GoMySpace(ByVal Mode As String)
        ' Except in "HALL" mode, the page needs a session user, and that user must match
        ' MyHall.UserLink; otherwise a message explains how to publish.
        If Mode <> "HALL" And (Trim(SessionUser) = "" Or MyHall.UserLink <> SessionUser) Then
            RC = MsgBox("Your ""My Online Space"" shows once your organization info is published.  Use main menu item ""Setup""-""Organization Info"" to publish your information.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        If IsConnectionAvailable() Then
            RunShellExecute("open", BuildLinks("HAL", Trim(SessionUser)), 0, 0, SW_SHOWNORMAL)
        Else
            RC = MsgBox("No Internet connection detected.  Unable to reach """ + PubWebName + """.  Check your connection and retry.", MsgBoxStyle.OkOnly, GameName)
        End If
    End Sub

    ' Bracket of Size players: the current one, or a blank chart when no tournament is open.
    Private Sub PrintGrid(ByVal Size As Short, ByVal Paper As PaperKind, ByVal Landscape As Boolean)
        ' With no tournament open or simulated, a blank chart of Size players is built to print
        ' from.
        Dim Blank As Boolean = Not (TourON() Or TourSim())
        Dim OldSingle As Short = Tour.Tsingle
        If Blank Then
            ' For the blank chart, any type other than 4 is drawn as type 2, and Bk is set to Size
            ' before Bracket lays the chart out.
            Startup(True)
            If Tour.Tsingle <> 4 Then Tour.Tsingle = 2
            Bk = Size
            Bracket(True, False)
        End If
        SendToPrinter(AddressOf BracketPage, Paper, Landscape)
        ' SendToPrinter returns only after the preview or the print dialog closes, so Tsingle is
        ' restored and the screen is rebuilt with Startup only after printing has finished.
        If Blank Then
            Tour.Tsingle = OldSingle
            Startup(True)
        End If
    End Sub

    ' Page of a bracket: the boxes, joins, times and position bands as the main screen lays them out, scaled
    ' to the page under a head with the logo and the tournament.
    Private Sub BracketPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        On Error GoTo ErrHand
        ' The bounds start at their extremes so the first visible box sets all four of them.
        Dim s As Short, x0 As Integer = Integer.MaxValue, y0 As Integer = Integer.MaxValue, x1 As Integer = 0, y1 As Integer = 0
        Dim r As Rectangle = e.MarginBounds, Sc As Single, c As Control, ff As New StringFormat
        If imaLogo.BackgroundImage IsNot Nothing Then e.Graphics.DrawImage(imaLogo.BackgroundImage, New RectangleF(r.Left, r.Top, 175, 45))
        If TourON() Or TourSim() Then
            e.Graphics.DrawString(ReportHead(), FontA9B, Brushes.Black, r.Left + 185, r.Top)
        Else
            e.Graphics.DrawString(Bk & " " & IIf(Tour.Tsingle = 4, ModName & " Elim.", "Double Elim.") & vbCrLf & Trim(MyHall.Hall), FontA9B, Brushes.Black, r.Left + 185, r.Top)
        End If
        ff.Alignment = StringAlignment.Far
        e.Graphics.DrawString("Powered by " & GameName & " / www." & PubWebName, FontSM6, Brushes.Black, New RectangleF(r.Left, r.Bottom - 12, r.Width, 12), ff)
        For s = 1 To 511
            If PlayRoot(s).Visible Then
                x0 = Math.Min(x0, PlayRoot(s).Left) : y0 = Math.Min(y0, PlayRoot(s).Top)
                ' 34 units are added past the right edge of each box, which widens the printed
                ' area beyond the rightmost box.
                x1 = Math.Max(x1, PlayRoot(s).Right + 34) : y1 = Math.Max(y1, PlayRoot(s).Bottom)
            End If
        Next
        ' With no visible box there is nothing to scale, and the width used below would be zero.
        If x1 = 0 Then e.HasMorePages = False : Exit Sub
        For s = 1 To 21
            ' Position labels can sit above the boxes, so the top bound is raised to include them.
            If lblPos(s).Visible Then y0 = Math.Min(y0, lblPos(s).Top)
        Next
        ' The smaller of the two ratios keeps the whole bracket on the page with its proportions
        ' unchanged; 70 units are kept for the head and the footer. For example, letter landscape
        ' inside the margins is 1020 × 790. A bracket of 1200 × 900 gives min(1020/1200, 720/900)
        ' = min(0.85, 0.8) = 0.8.
        Sc = Math.Min(r.Width / (x1 - x0), (r.Height - 70) / (y1 - y0))
        ' Transforms are prepended, so a screen point (x, y) lands at r.Left + Sc·(x − x0) across
        ' and r.Top + 55 + Sc·(y − y0) down.
        e.Graphics.TranslateTransform(r.Left, r.Top + 55)
        e.Graphics.ScaleTransform(Sc, Sc)
        e.Graphics.TranslateTransform(-x0, -y0)
        For s = 1 To 258
            ' The joins are drawn first so the boxes paint over their ends.
            If BL(s).Visible Then e.Graphics.FillRectangle(Brushes.DarkOrange, BL(s).Bounds)
        Next
        For s = 1 To 511
            If PlayRoot(s).Visible Then
                e.Graphics.FillRectangle(Brushes.Beige, PlayRoot(s).Bounds)
                e.Graphics.DrawRectangle(Pens.DarkOrange, PlayRoot(s).Bounds)
                e.Graphics.DrawString(PlayRoot(s).Text, FontA8, Brushes.Black, PlayRoot(s).Left + 1, PlayRoot(s).Top + 1)
            End If
        Next
        For s = 1 To 509 Step 2
            If PlayTime(s).Visible And PlayTime(s).Text <> "" Then e.Graphics.DrawString(PlayTime(s).Text, FontA7, Brushes.Black, PlayTime(s).Left, PlayTime(s).Top)
        Next
        For s = 129 To 508
            If NewRank(s).Visible Then e.Graphics.DrawString(NewRank(s).Text, FontA7, Brushes.DarkRed, NewRank(s).Left, NewRank(s).Top)
        Next
        For s = 1 To 21
            If lblPos(s).Visible Then e.Graphics.DrawString(lblPos(s).Text, FontA8B, Brushes.Black, lblPos(s).Left, lblPos(s).Top)
        Next
        ' The transform is reset after drawing so the page's graphics no longer carry the scaling.
        e.Graphics.ResetTransform()
        e.HasMorePages = False
        Exit Sub
ErrHand:
        ErrorNotice(Err.Number, "BracketPage")
        Resume Next
    End Sub

    Public Sub Grid128_8X14()
        ' Paper128Tabloid picks tabloid paper; otherwise the chart goes on legal.
        PrintGrid(128, IIf(Paper128Tabloid, PaperKind.Tabloid, PaperKind.Legal), False)
    End Sub

    Public Sub Grid128MOD()
        ' This chart is drawn by PD17_PrintPage rather than by BracketPage, on the same choice of
        ' paper.
        SendToPrinter(AddressOf PD17_PrintPage, IIf(Paper128Tabloid, PaperKind.Tabloid, PaperKind.Legal), False)
    End Sub

    Public Sub Grid16()
        PrintGrid(16, PaperKind.Letter, True)
    End Sub

    Public Sub Grid16MOD()
        PrintGrid(16, PaperKind.Letter, True)
    End Sub

    Public Sub Grid32()
        PrintGrid(32, PaperKind.Letter, True)
    End Sub

    Public Sub Grid32MOD()
        PrintGrid(32, PaperKind.Letter, True)
    End Sub

    Public Sub Grid64()
        PrintGrid(64, PaperKind.Legal, False)
    End Sub

    Public Sub Grid64MOD()
        ' This chart is drawn by PD15_PrintPage, on letter paper in landscape.
        SendToPrinter(AddressOf PD15_PrintPage, PaperKind.Letter, True)
    End Sub

    ' Round robin hard copy: results of every round completed or under way.
    Public Sub HardCopyReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HardCopyReportToolStripMenuItem.Click
        Dim r As Short, Body As String = ""
        ' The report needs a round robin (Tsingle 5) that is open or simulated.
        If Tour.Tsingle <> 5 Or Not (TourON() Or TourSim()) Then
            RC = MsgBox("No open Round-Robin.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        For r = 1 To RobinRound * Math.Max(TourRR.TPointsSysCurrentSPIN, 1)
            ' A round is included when RTroundStatus is above 0 for it or when it is the round in
            ' play.
            If RTroundStatus(r, False) > 0 Or r = RoundInPlay Then Body &= RobinRoundText(r)
        Next
        TextReport("Round-Robin Report", Body, True)
    End Sub

    ' Publish status of the online event (0 shown, 1 cancelled, 2 deleted): a deleted event has no QR code.
    Public Sub PanDelSet(ByVal Mode As Short)
        ' Mode 2 clears the QR code by passing an empty link. Modes 0 and 1 show the event's link.
        If Mode = 2 Then GetQRcode("") Else GetQRcode(BuildLinks("TOR"))
        lblLastUploaded.ForeColor = IIf(Mode = 0, Color.Black, Color.DarkRed)
        ' Choose counts from 1, hence Mode + 1. For a Mode outside 0 to 2, Choose returns Nothing.
        ToolTip1.SetToolTip(lblLastUploaded, Choose(Mode + 1, "Published online", "Cancelled online", "Deleted online"))
    End Sub

    Public Sub PrintBreak()
        Dim i As Short, Body As String
        GetNewScreenBreakData(False)
        ' StringToPrint is read just as GetNewScreenBreakData left it, and the ticket list is
        ' appended to it.
        Body = StringToPrint & vbCrLf & "Tickets bought:" & vbCrLf
        For i = 1 To RosterCount()
            If Tour.TBreakBought(i) > 0 Then Body &= "  " & ShownName(i).PadRight(40) & Tour.TBreakBought(i) & vbCrLf
        Next
        TextReport(Tour.Tweb & " Report", Body, True)
    End Sub

    Public Sub PrintCalcDet()
        Dim i As Short, Body As String = "", City As String
        For i = 1 To RosterCount()
            ' The city is the first 25 characters of TWagerCity, padded with Chr(0) by the manager.
            City = Trim(Replace(Mid(Tour.TWagerCity(i), 1, 25), vbNullChar, ""))
            Body &= ShownName(i) & vbCrLf & "   Owner: " & Trim(Tour.TCalcOwner(i)) & "  Wager: " & DolSign & Format(Tour.TCalcAmount(i), "0.00") & "  Paid: " & IIf(Tour.TWagerPaid(i), "Yes", "No") & "  Payout: " & DolSign & Format(Tour.TCalcPayout(i), "0.00") & vbCrLf
            ' The contact line is printed only when the contact, the address or the city has text.
            If Trim(Tour.TWagerContact(i) & Tour.TWagerAddress(i)) & City <> "" Then Body &= "   " & Trim(Tour.TWagerContact(i)) & " " & Trim(Tour.TWagerAddress(i)) & " " & City & vbCrLf
            ' The note is cut at 34 characters, so the check-in flag in character 35 is not
            ' printed with it.
            If Trim(Tour.TWagerID(i) & Tour.TWagerNote(i)) <> "" Then Body &= "   ID: " & Trim(Tour.TWagerID(i)) & " " & Trim(Mid(Tour.TWagerNote(i), 1, 34)) & vbCrLf
        Next
        TextReport(MyAuction & " Full Report", Body, True)
    End Sub

    ' Score card of a match (or a blank one) to preview and print.
    Public Sub PrintCard(Optional ByVal a1 As String = "", Optional ByVal a2 As String = "")
        ' A blank card has no aliases. Otherwise each alias comes from the argument, or from
        ' CardData when the argument is empty.
        CardAlias1 = IIf(PrintingBlankSS, "", IIf(a1 <> "", a1, CardData.Alias1))
        CardAlias2 = IIf(PrintingBlankSS, "", IIf(a2 <> "", a2, CardData.Alias2))
        SendToPrinter(AddressOf CardPage, PaperKind.Letter, False)
    End Sub

    Private Sub CardPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        On Error GoTo ErrHand
        Dim r As Rectangle = e.MarginBounds, y As Integer, k As Short, n As Short, p As Short, Rows As Short, Boxes As Short, Names(2) As String, Info(2) As String
        Names(1) = Trim(CardAlias1) : Names(2) = Trim(CardAlias2)
        If Not PrintingBlankSS Then
            Info(1) = Trim(CardData.Fname1) & IIf(CardData.Spot1 > 0, "  Spot: " & CardData.Spot1, "")
            Info(2) = Trim(CardData.Fname2) & IIf(CardData.Spot2 > 0, "  Spot: " & CardData.Spot2, "")
        End If
        If imaLogo.BackgroundImage IsNot Nothing Then e.Graphics.DrawImage(imaLogo.BackgroundImage, New RectangleF(r.Left, r.Top, 175, 45))
        e.Graphics.DrawString("MATCH SCORE CARD", FontA12B, Brushes.Black, r.Left + 200, r.Top)
        e.Graphics.DrawString(ReportHead(), FontA9, Brushes.Black, r.Left + 200, r.Top + 22)
        y = r.Top + 90
        If PrintingBlankSS Then
            e.Graphics.DrawString("Match #: ______    " & CapIt(GameApparatus) & ": ______    Race to: ______", FontA10, Brushes.Black, r.Left, y)
        Else
            e.Graphics.DrawString("Match #: " & GameID(CardData.MenuSelectX) & "    " & CapIt(GameApparatus) & ": " & Trim(CardData.TableSize) & "    Race to: " & IIf(CardData.Race > 0, CardData.Race, "") & IIf(Trim(CardData.TxtHandicap) <> "", "    " & Trim(CardData.TxtHandicap), ""), FontA10, Brushes.Black, r.Left, y)
        End If
        ' Team cards (Thandicap 1 to 3) carry a row for each team member; the singles card one row a side.
        Select Case Tour.Thandicap
            ' With TteamOf below 2 the card still gets two rows. For example, TteamOf 3 with
            ' Thandicap 2 gives 4 rows per side.
            Case 1, 3 : Rows = Math.Max(Tour.TteamOf, 2)
            Case 2 : Rows = Math.Max(Tour.TteamOf, 2) + 1
            Case Else : Rows = 1
        End Select
        ' One box per game when the race is from 1 to 21 on a filled card; otherwise 15 boxes. A
        ' race of 7 gives 7 boxes; a race of 25 gives 15.
        Boxes = IIf(CardData.Race > 0 And CardData.Race <= 21 And Not PrintingBlankSS, CardData.Race, 15)
        y += 30
        For p = 1 To 2
            e.Graphics.DrawString(IIf(p = 1, "PLAYER 1: ", "PLAYER 2: ") & IIf(Names(p) = "", "______________________", Names(p)), FontA12B, Brushes.Black, r.Left, y)
            e.Graphics.DrawString(Info(p), FontA9, Brushes.Black, r.Left + 350, y + 3)
            y += 24
            For n = 1 To Rows
                If Rows > 1 Then e.Graphics.DrawString("Member " & n & ": ______________", FontA9, Brushes.Black, r.Left, y + 4)
                For k = 1 To Boxes
                    ' The boxes are 24 units square and 28 apart, starting 150 units in from the
                    ' left margin, and the Total label follows 5 units after the last one.
                    e.Graphics.DrawRectangle(Pens.Black, r.Left + 150 + (k - 1) * 28, y, 24, 24)
                Next
                e.Graphics.DrawString("Total: ____", FontA9, Brushes.Black, r.Left + 150 + Boxes * 28 + 5, y + 4)
                y += 32
            Next
            y += 20
        Next
        e.Graphics.DrawString("Winner: ______________________    Score: ______ - ______" & vbCrLf & vbCrLf & "Signatures: ______________________    ______________________", FontA10, Brushes.Black, r.Left, y)
        e.HasMorePages = False
        Exit Sub
ErrHand:
        ErrorNotice(Err.Number, "CardPage")
        Resume Next
    End Sub

    ' Contact list of the roster, or with Attendance the check-in log with what each player owes.
    Public Sub PrintContact(ByVal Attendance As Boolean)
        Dim i As Short, Body As String = ""
        For i = 1 To RosterCount()
            If Attendance Then
                ' This uses the same check-in flag in character 35 as AttendanceHTMLout. The
                ' amount is padded on the left to 8 characters so the figures line up.
                Body &= Make25Max(Tour.TPlayFullName(i), 25, False) & IIf(Mid(Tour.TWagerNote(i) & Space(35), 35, 1) = "1", " IN  ", " OUT ") & Trim(Tour.TPlayName(i)).PadRight(13) & "| " & GetContact(Trim(Tour.TPlayName(i)), False, False, False, False, True) & " | " & (DolSign & Format(Mydue(i, False), "0.00")).PadLeft(8) & vbCrLf
            Else
                Body &= ShownName(i) & vbCrLf & "       " & GetContact(Trim(Tour.TPlayName(i))) & vbCrLf
            End If
        Next
        TextReport(IIf(Attendance, "Attendance Check-In Log", "Contact Roster"), Body, True)
    End Sub

    ' Flyer of the tournament; with QRcodeFlyer it carries the event's QR code.
    Public Sub PrintFlyer()
        ' Cleared first so the QR code of an earlier flyer does not carry over when QRcodeFlyer is
        ' off.
        FlyerQR = Nothing
        If QRcodeFlyer Then FlyerQR = GetQRcode(BuildLinks("TOR"), False, True)
        SendToPrinter(AddressOf FlyerPage, PaperKind.Letter, False)
    End Sub

    Private Sub FlyerPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        On Error GoTo ErrHand
        Dim r As Rectangle = e.MarginBounds, ff As New StringFormat, s As String, i As Short
        ff.Alignment = StringAlignment.Center
        ' The flyer uses fixed vertical bands below the top margin: a 90-high logo, the name at
        ' 110, the details from 180, the hall from 620, the QR code at 760 with its caption at
        ' 915, and the footer at the bottom.
        If imaLogo.BackgroundImage IsNot Nothing Then e.Graphics.DrawImage(imaLogo.BackgroundImage, New RectangleF((r.Width - 350) / 2 + r.Left, r.Top, 350, 90))
        e.Graphics.DrawString(Trim(Tour.Tname), FontVER14B, Brushes.Black, New RectangleF(r.Left, r.Top + 110, r.Width, 60), ff)
        s = ReturnFormat() & vbCrLf & ReturnDrawDate() & " @ " & ReturnDrawTime() & vbCrLf & ReturnOpenTo() & vbCrLf & ReturnEntry() & vbCrLf & ReturnFee() & vbCrLf
        If ReturnXFee() <> "" Then s &= ReturnXFee() & vbCrLf
        s &= ReturnPrize() & vbCrLf & ReturnHandicap() & vbCrLf & ReturnStartPosition() & vbCrLf & ReturnBreak() & " / " & ReturnCalc() & vbCrLf & vbCrLf
        For i = 1 To 5
            ' Up to five rule lines are added; blank ones are skipped.
            If Trim(Tour.Trules(i)) <> "" Then s &= Trim(Tour.Trules(i)) & vbCrLf
        Next
        e.Graphics.DrawString(s, FontA12, Brushes.Black, New RectangleF(r.Left, r.Top + 180, r.Width, 420), ff)
        s = Trim(MyHall.Hall) & vbCrLf & Trim(MyHall.HStreet) & vbCrLf & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & "Inquiry: " & Trim(MyHall.Inquiry) & " " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & Trim(MyHall.Hemail)
        e.Graphics.DrawString(s, FontA12B, Brushes.Black, New RectangleF(r.Left, r.Top + 620, r.Width, 120), ff)
        If FlyerQR IsNot Nothing Then
            e.Graphics.DrawImage(FlyerQR, CSng((r.Width - 150) / 2 + r.Left), CSng(r.Top + 760), 150, 150)
            e.Graphics.DrawString("Scan for the brackets, roster and results online", FontA9, Brushes.Black, New RectangleF(r.Left, r.Top + 915, r.Width, 20), ff)
        End If
        e.Graphics.DrawString("Powered by " & GameName & " / www." & PubWebName, FontSM6, Brushes.Black, New RectangleF(r.Left, r.Bottom - 12, r.Width, 12), ff)
        e.HasMorePages = False
        Exit Sub
ErrHand:
        ErrorNotice(Err.Number, "FlyerPage")
        Resume Next
    End Sub

    Public Sub PrintPlayList()
        Dim i As Short, Body As String = ""
        For i = 1 To RosterCount()
            ' The Due part is added only when an amount is owed above 0.
            Body &= Format(i, "000") & ". " & ShownName(i).PadRight(45) & " " & SkillOf(i).PadRight(6) & IIf(Mydue(i, False) > 0, " Due: " & DolSign & Format(Mydue(i, False), "0.00"), "") & vbCrLf
        Next
        TextReport("Roster (" & RosterCount() & IIf(Tour.Tteam, " Teams)", " Players)"), Body, True)
    End Sub

    ' Results of the games played: to the printer, as the page Results.html (HTML), or as ResultList for the upload (count first).
    Public Sub PrintResults(ByVal ForUpload As Boolean)
        Dim Body As String = "", Rows As String = "", L As List(Of String())
        ' For the round robin, Body collects the text of each round, while L collects one
        ' winner/loser/score row per finished game, labelled "R" and the round number, for the
        ' HTML page and the upload.
        If Tour.Tsingle = 5 Then
            L = New List(Of String())
            For r As Short = 1 To RobinRound * Math.Max(TourRR.TPointsSysCurrentSPIN, 1)
                If RTroundStatus(r, False) > 0 Or r = RoundInPlay Then
                    Body &= RobinRoundText(r)
                    For Each g As String() In RobinGames(r)
                        If g(2) <> "" Then L.Add(New String() {g(2), IIf(g(2) = g(0), g(1), g(0)), g(3), "R" & r})
                    Next
                End If
            Next
            ' A plain printout of the round robin uses the round text and stops here; the
            ' per-match lines below are used only for the HTML page or the upload.
            If Not ForUpload And Not BuildHTML Then
                TextReport("Results", Body, True)
                Exit Sub
            End If
        Else
            L = PlayedGames()
        End If
        For Each g As String() In L
            ' g(3) holds the game number for a bracket, or "R" with the round number for a round
            ' robin.
            Body &= "Match " & g(3).PadLeft(3) & ": " & g(0).PadRight(14) & " def. " & g(1).PadRight(14) & " " & g(2) & vbCrLf
            Rows &= HTMLRow(g(3), g(0), g(1), g(2))
        Next
        If ForUpload Then
            ' As in CHIPOut, the count comes first, padded to three characters, ahead of the
            ' table.
            ResultList = Trim(Str(L.Count)).PadLeft(3, " ") & HTMLTable(HTMLRow("<B>Match</B>", "<B>Winner</B>", "<B>Loser</B>", "<B>Score</B>"), Rows)
        ElseIf BuildHTML Then
            WriteHTML("Results.html", "Results", HTMLTable(HTMLRow("<B>Match</B>", "<B>Winner</B>", "<B>Loser</B>", "<B>Score</B>"), Rows))
        Else
            TextReport("Results", Body, True)
        End If
    End Sub

    Public Sub PrintSchedule()
        Dim Body As String = ""
        For Each g As String() In PendingGames()
            Body &= "Match " & g(0).PadLeft(3) & ": " & g(1).PadRight(14) & " vs " & g(2).PadRight(14) & "  " & g(3) & vbCrLf
        Next
        ' Large is False, so the schedule always prints in Courier8.
        TextReport("Match Scheduling", Body, False)
    End Sub

    ' The round robin round on screen.
    Public Sub PRTRobin()
        TextReport("Currently Loaded Round", RobinRoundText(RoundInPlay), True)
    End Sub

    Public Sub RankPrint()
        Dim Body As String = ""
        For Each p As String() In Ranking()
            Body &= p(1).PadRight(10) & p(2).PadRight(14) & Trim(Tour.TPlayFullName(CShort(p(3)))) & vbCrLf
        Next
        TextReport("Current Ranking", Body, False)
    End Sub

    Public Sub RoosterContactHTML()
        Dim i As Short, Rows As String = ""
        For i = 1 To RosterCount()
            ' GetContact's result goes straight into the row after the name cell, under the Work,
            ' Home, Email and Other headers.
            Rows &= "<TR><TD nowrap>" & ShownName(i) & "</TD>" & GetContact(Trim(Tour.TPlayName(i)), False, False, False, False, False, True) & "</TR>" & vbCrLf
        Next
        WriteHTML("Contact.html", "Contact Roster", HTMLTable(HTMLRow("<B>Player</B>", "<B>Work</B>", "<B>Home</B>", "<B>Email</B>", "<B>Other</B>"), Rows))
    End Sub

    Public Sub RoosterHTMLout()
        GetPlayerListString(False)
        ' Mid(RosterList, 4) drops the three-character count that GetPlayerListString puts in
        ' front of the table.
        WriteHTML("Roster.html", "Roster", Mid(RosterList, 4))
    End Sub

    ' Automatic upload of the open tournament every TimerUp interval.
    Public Sub SetAutoUpdate(ByVal UpdateOn As Boolean)
        ' The flag and the timer change together. TimerUp_Tick also checks AutoUpload and TourON,
        ' so a tick while no tournament is open does nothing.
        AutoUpload = UpdateOn
        TimerUp.Enabled = UpdateOn
    End Sub

    Private Sub TimerUp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUp.Tick
        If AutoUpload And TourON() Then UploadTour(True, False)
    End Sub

    ' Last upload and the event's QR code, as the publishing of the open tournament stands.
    Public Sub SetPubStat()
        ' The upload time and the QR code are shown only for an open tournament that has been
        ' uploaded at least once.
        If TourON() And Trim(Tour.TLastUpTime) <> "" Then
            lblLastUploaded.Text = "LAST UPLOAD: " & Tour.TLastUpTime
            GetQRcode(BuildLinks("TOR"))
        Else
            lblLastUploaded.Text = ""
            GetQRcode("")
        End If
    End Sub

    Public Sub ShortCalc()
        Dim i As Short, Body As String = "", Total As Double = 0
        For i = 1 To RosterCount()
            ' Only wagers above 0 are listed, and Total adds up just those.
            If Tour.TCalcAmount(i) > 0 Then
                Body &= ShownName(i).PadRight(40) & Trim(Tour.TCalcOwner(i)).PadRight(25) & (DolSign & Format(Tour.TCalcAmount(i), "0.00")).PadLeft(10) & vbCrLf
                Total += Tour.TCalcAmount(i)
            End If
        Next
        TextReport(MyAuction & " Wagers", Body & vbCrLf & "Total: " & DolSign & Format(Total, "0.00"), True)
    End Sub

    ' Prize list: the manual payout, or the places of the payout table with their amounts.
    Public Function ShowPay(ByVal b As Boolean) As String
        Dim i As Short, s As String = ""
        If Tour.TpayManual Then
            ' The 15 entries 0 to 14 are labelled #1 to #15, and zero amounts are skipped. For
            ' example, amounts at 0 and 2 give "#1: " & DolSign & "100.00 / #3: " & DolSign &
            ' "25.00". With nothing above 0 the result is "To be confirmed".
            For i = 0 To 14
                If Tour.PayManData(i) > 0 Then s &= IIf(s = "", "", " / ") & "#" & (i + 1) & ": " & DolSign & Format(Tour.PayManData(i), "0.00")
            Next
        Else
            For i = 0 To 14
                If Tour.PayData(i) > 0 Then s &= IIf(s = "", "", " / ") & "#" & (i + 1) & ": " & DolSign & Format(Tour.PayData(i), "0.00")
            Next
        End If
        Return IIf(s = "", "To be confirmed", s)
    End Function

    ' The auction's name on the main screen's event line.
    Public Sub UpdateMyAuction()
        lblBreak.Text = ReturnBreak() & " / " & ReturnCalc()
    End Sub

    ' After an upload or a change of the table-timer setting: the uploads carry the live table timers while they
    ' show on the bracket, and the next automatic upload counts from now.
    Public Sub UpdateUploadTimer(ByVal AfterUpload As Boolean)
        ' TimerOnline is true only when ShortVar(25) is 1 and Timer5 is running.
        TimerOnline = (Newset.ShortVar(25) = 1 And Timer5.Enabled)
        If TimerUp.Enabled Then
            ' Stop followed by Start restarts the interval, so the next automatic upload counts
            ' from now.
            TimerUp.Stop()
            TimerUp.Start()
        End If
    End Sub

    ' Uploads the open tournament (DoQuiet: no upload window, as the automatic upload does).
    Public Sub UploadTour(ByVal DoQuiet As Boolean, ByVal IsFinal As Boolean)
        ' UploadID and UploadHeader are set before SendUp is called, which runs the upload.
        UploadID = "TOUR"
        UploadHeader = IIf(IsFinal, "Uploading Final Results...", "Uploading Tournament...")
        frmUpload.SendUp(DoQuiet)
    End Sub

    Public Sub UptourClick(ByVal IsFinal As Boolean)
        ' Without an open tournament, only a message is shown and nothing is uploaded.
        If Not TourON() Then
            RC = MsgBox("No Open Tournament.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        UploadTour(False, IsFinal)
    End Sub

#End Region

End Class
