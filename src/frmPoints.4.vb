' Shows one player's tournament history on this form and prints it. The compile button collects
' the tournament list from the chosen folder. A click on a player row finds that alias in the
' player file and fills the header labels. CompileSGL then scans every closed tournament for the
' alias, adds one row per event and builds the totals. PointOut and the PrintPage handler turn
' those rows into a paged Letter report. The shared module-level values (AliasOn, the SGL totals,
' StringToPrint, Participation) must be set in that order before a print starts.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles
Imports FluentFTP
Imports System.Runtime.InteropServices.ComTypes
Imports QRCoder


Partial Public Class frmPoints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a position code to its label and records the chosen slot in WhoIsXTop. Codes 509, 256
    ''' and 510 take the slot holding 255, and 511 takes the slot holding 511. Any other code takes
    ''' the slot with the largest threshold not above it. With thresholds 1, 2, 4 and 8, the code 5
    ''' picks the slot of 4, because 8 is above 5. The threshold table need not be sorted, but a
    ''' zero entry ends the search.
    ''' </summary>
    Private Function HistWhoIs(ByVal WhoNow As Short) As String

        ' Any failing line is reported and then skipped, so a bad index falls through rather than
        ' aborting the lookup.
        On Error GoTo L2

        Dim A, B As Short

        ' If no slot holds 255, these codes fall through to the general threshold search below.
        If WhoNow = 509 Or WhoNow = 256 Or WhoNow = 510 Then
            For A = 1 To 21
                If HistPosiMODT(A) = 255 Then B = A : GoTo L1
            Next
        End If

        If WhoNow = 511 Then
            For A = 1 To 21
                If HistPosiMODT(A) = 511 Then B = A : GoTo L1
            Next
        End If

        For B = 1 To 21
            If HistPosiMODT(B) = 0 Then Exit For
            If WhoNow >= HistPosiMODT(B) Then
                For A = 1 To 21
                    ' Candidate B is rejected (GoTo L0) as soon as any larger threshold is also
                    ' reached by WhoNow.
                    If HistPosiMODT(A) > HistPosiMODT(B) Then
                        If WhoNow < HistPosiMODT(A) Then

                        Else
                            GoTo L0

                        End If
                    End If
                Next
                ' WhoIsRight is set only on this path. It tells whether the chosen slot lies at or
                ' after the slot of HistFirstRootVisible.
                For A = 1 To 21
                    If HistPosiMODT(A) = HistFirstRootVisible Then
                        If B >= A Then WhoIsRight = True Else WhoIsRight = False
                        GoTo L1
                    End If
                Next
                Exit For
            End If
L0:
        Next

L1:
        WhoIsXTop = B

        ' Code 511 always gets the champion label, whichever slot was found for it.
        If WhoNow = 511 Then HistWhoIs = "Tournament Champion" : Exit Function

        HistWhoIs = HistPosiMOD(B)

        Exit Function

L2:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Function
    ''' <summary>
    ''' BusyCompiling stays True for the whole rebuild. This matters because DoEvents lets other
    ''' clicks, such as Reset, be handled while UpTourList runs.
    ''' </summary>
    Private Sub butComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butComp.Click

        Dim A As Short

        BusyCompiling = True
        butComp.Enabled = False
        GridTour.Items.Clear()
        GridTour.Visible = False
        Application.DoEvents()
        ClearHead()
        CloseGridSGL()
        CrashStop = False
        UpTourList()
        ' After a failed list build, the current-compile markers are set to 999 and CompFolder is
        ' emptied. Otherwise the folder, with a trailing backslash, and the 8 ND and 14 NDD values
        ' are kept as the compiled settings.
        If CrashStop Then
            CurComp(1) = 999 : CurCompD(1) = 999 : CompFolder = "" : CrashIt() : CrashStop = False
        Else
            CompFolder = Dir1.Path & "\"
            For A = 1 To 8
                CurComp(A) = CShort(ND(A).Value)
            Next A
            For A = 1 To 14
                CurCompD(A) = CShort(NDD(A).Value)
            Next A
        End If
        SetResetBut()
        BusyCompiling = False

    End Sub
    ''' <summary>
    ''' Ignored with a beep while a compile is in progress, so the folder cannot change under
    ''' UpTourList.
    ''' </summary>
    Private Sub butReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butReset.Click

        If BusyCompiling Then Beep() : Exit Sub
        Dir1.Path = GamePath & DataPath
        SetResetBut()

    End Sub
    ''' <summary>
    ''' Saves the compiled folder (Label2) as the saved default and tells the user. It refuses when
    ''' the folder is already the default or when Label2 is blank.
    ''' </summary>
    Private Sub labFav_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labFav.Click

        If MyHall.HVersion = Label2.Text Then RC = MsgBox("The currently compiled Folder is already your default.", MsgBoxStyle.OkOnly, GameName & " default history Folder") : Exit Sub
        If Trim(Label2.Text) <> "" Then MyHall.HVersion = Label2.Text : SaveHall() : RC = MsgBox("Current Folder now set as default.", MsgBoxStyle.OkOnly, GameName & " default history Folder") : Exit Sub
        RC = MsgBox("You must have a valid path selected first.  Click the folder icon on the right to select a folder.", MsgBoxStyle.OkOnly, GameName & " default history Folder")

    End Sub

    ''' <summary>
    ''' Rebuilds the print text from the result grid, with every row ended by CRLF. PrintPoints
    ''' calls it, so each print starts from the rows now shown.
    ''' </summary>
    Private Sub PointOut()
        Dim A As Short

        StringToPrint = ""
        For A = 0 To GridPlaySGL.Items.Count - 1
            StringToPrint = StringToPrint & GridPlaySGL.Items(A) & vbCrLf
        Next A

    End Sub

    ''' <summary>
    ''' Prepares the selectors and folder and then shows the form modally. SwitchErrReg tracks the
    ''' recovery stage: 1 means the saved folder is being applied, and 2 means the fallback folder
    ''' is being tried.
    ''' </summary>
    Public Sub LoadHistory()

        On Error GoTo L1

        Dim SwitchErrReg As Short = 0
        LoadND()
        LoadNDD()

        LoadingMe = False

        SwitchErrReg = 1
L0:

        If Trim(MyHall.HVersion) <> "" Then
            Dir1.Path = Trim(MyHall.HVersion)
        Else
            Dir1.Path = GamePath & DataPath
        End If

        SwitchErrReg = 0
        CompFolder = Dir1.Path & "\"
        SetResetBut()
        Me.ShowDialog()

        Exit Sub
L1:

        ' When the saved folder fails, the default is reset to the game data folder and saved, and
        ' the path is tried again once.
        If SwitchErrReg = 1 Then
            MyHall.HVersion = GamePath & DataPath

            SaveHall()
            SwitchErrReg = 2
            Resume L0

        End If

        ' When the fallback folder also fails, the form closes. Control still falls through to
        ' ErrorNotice and resumes.
        If SwitchErrReg = 2 Then
            RC = MsgBox("Unable to access directory structure.", MsgBoxStyle.OkOnly, GameName)
            Close()
        End If

        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub

    ''' <summary>
    ''' Paper must be Letter, matched by RawKind. If the printer lacks it, the thrown exception is
    ''' caught below and only its message is shown.
    ''' </summary>
    Private Sub PrintPoints()

        Try
            Application.DoEvents()
            PageNum = 0
            '---pick up previous data to print
            PointOut()

            Dim ps As PaperSize = Nothing
            For Each p As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                If p.RawKind = PaperKind.Letter Then
                    ps = p
                    Exit For
                End If
            Next

            If ps Is Nothing Then
                Throw New Exception("The current printer does not support the selected paper size.")
            End If

            ' Margins are in hundredths of an inch: 0.3 in at top and bottom, 0.6 in at the sides.
            Dim pms As New Margins
            pms.Top = 30
            pms.Left = 60
            pms.Right = 60
            pms.Bottom = 30
            PrintDocument1.DefaultPageSettings.Margins = pms
            PrintDocument1.DefaultPageSettings.Landscape = False
            PrintDocument1.DefaultPageSettings.PaperSize = ps

            If PreviewOnly Then
                Me.PrintPreviewDialog1.Document = Me.PrintDocument1
                Me.PrintPreviewDialog1.TopMost = True
                Me.PrintPreviewDialog1.ShowDialog()
            Else
                Me.PrintDialog1.Document = Me.PrintDocument1
                If Me.PrintDialog1.ShowDialog() = DialogResult.OK Then
                    ' Only when UseNewPrinterNameSetting is on does the printer picked in the
                    ' dialog replace the document's printer.
                    If UseNewPrinterNameSetting Then PrintDocument1.PrinterSettings.PrinterName = Me.PrintDialog1.PrinterSettings.PrinterName
                    PrintDocument1.Print()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Draws one page: hall address at left, credit at right, logo and page image centered, then
    ''' the player picture, name block and summary. The history body follows. Each call prints as
    ''' much of StringToPrint as fits and keeps the rest for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim sfTemp As New StringFormat
        Dim fo As New Font("Times New Roman", 12, FontStyle.Bold, GraphicsUnit.Point, 0)
        Dim foC As Font = Courier7B
        Dim rctTemp As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, 80)
        sfTemp.Alignment = StringAlignment.Near
        Dim strPrint As String = Trim(MyHall.Hall) & vbCrLf & Trim(MyHall.HStreet) & vbCrLf & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & "Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & Trim(MyHall.Hemail)
        e.Graphics.DrawString(strPrint, FontA8B, Brushes.Black, rctTemp, sfTemp)

        sfTemp.Alignment = StringAlignment.Far
        strPrint = "Powered by " & GameName & vbCrLf & "www." & PubWebName & ""
        e.Graphics.DrawString(strPrint, FontSM6, Brushes.Black, rctTemp, sfTemp)

        ' Centers a 234-wide logo in the margins. On Letter (850 wide) with 60 side margins the
        ' width is 730, so x = (730 - 234) / 2 + 60 = 308.
        rctTemp = New RectangleF((e.MarginBounds.Width - 234) / 2 + e.MarginBounds.Left, e.MarginBounds.Top, 234, 60)
        sfTemp.Alignment = StringAlignment.Center
        e.Graphics.DrawImage(Pool.imaLogo.BackgroundImage, rctTemp)

        rctTemp = New RectangleF((e.MarginBounds.Width - 333) / 2 + e.MarginBounds.Left, e.MarginBounds.Top + 75, 333, 30)
        sfTemp.Alignment = StringAlignment.Center
        e.Graphics.DrawImage(picPage.BackgroundImage, rctTemp)

        rctTemp = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top + 110, picRep.Image.Width, picRep.Image.Height)
        sfTemp.Alignment = StringAlignment.Center
        e.Graphics.DrawImage(picRep.Image, rctTemp)

        sfTemp.Alignment = StringAlignment.Near

        rctTemp = New RectangleF(e.MarginBounds.Left + 110, e.MarginBounds.Top + 105, e.MarginBounds.Width, 150)
        strPrint = labFull.Text & vbCrLf & labAlias.Text & vbCrLf & labSkill.Text & vbCrLf & "City: " & labCity.Text & " / League: " & labLeague.Text

        e.Graphics.DrawString(strPrint, fo, Brushes.Black, rctTemp, sfTemp)

        sfTemp.Alignment = StringAlignment.Near

        rctTemp = New RectangleF(e.MarginBounds.Width / 2 + 50, e.MarginBounds.Top + 125, e.MarginBounds.Width, 120)

        ' In participation mode the points and average-rank lines are left out of the summary.
        If Participation Then
            strPrint = labPlayed.Text & vbCrLf & labSearch.Text & vbCrLf & labRecent.Text
        Else
            strPrint = labPoint.Text & vbCrLf & labPlayed.Text & vbCrLf & labTop5.Text & vbCrLf & labSearch.Text & vbCrLf & labRecent.Text
        End If

        e.Graphics.DrawString(strPrint, FontA12, Brushes.Black, rctTemp, sfTemp)

        sfTemp.Alignment = StringAlignment.Near

        ' The column header and body sit at fixed heights of 270 and 300, not offsets from the top
        ' margin. The body ends at the bottom margin.
        rctTemp = New RectangleF(e.MarginBounds.Left, 270, e.MarginBounds.Width, 50)
        strPrint = vbCrLf & "TOURNAMENT".PadRight(25, " ") & " DATE".PadRight(10, " ") & "GAME".PadRight(10, " ") & " FORMAT".PadRight(9, " ") & " FINAL RANK".PadRight(12, " ") & "  POINTS   ROSTER"

        e.Graphics.DrawString(strPrint, foC, Brushes.Black, rctTemp, sfTemp)
        sfTemp.Alignment = StringAlignment.Near
        Dim rectTempt As New RectangleF(e.MarginBounds.Left, 300, e.MarginBounds.Width, e.MarginBounds.Bottom - 300)

        ' The measuring height is one font line shorter than the drawn box, so the last measured
        ' line is not cut off at the bottom margin.
        Dim sizeT As New SizeF(e.MarginBounds.Width, (e.MarginBounds.Bottom - 300 - foC.GetHeight(e.Graphics)))
        Dim tempht, temparray As Integer

        sfTemp.Trimming = StringTrimming.Word
        ' MeasureString returns in temparray how many characters of the remaining text fit. With
        ' word trimming, the page break falls on a word boundary.
        e.Graphics.MeasureString(StringToPrint, foC, sizeT, sfTemp, temparray, tempht)

        strPrint = StringToPrint.Substring(0, temparray)

        e.Graphics.DrawString(strPrint, foC, Brushes.Black, rectTempt, sfTemp)
        ' The full text is saved once, on the first page. It is restored after the last page so a
        ' later preview or print starts again from the top.
        If StrToPrintBU = "" Then StrToPrintBU = StringToPrint

        If temparray < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(temparray)
            e.HasMorePages = True

        Else
            e.HasMorePages = False
            StringToPrint = StrToPrintBU
        End If

    End Sub
    ''' <summary>
    ''' The alias is the first 12 characters of the selected row, trimmed. Rows therefore need the
    ''' alias in a fixed 12-character field.
    ''' </summary>
    Private Sub GridPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPlay.Click
        If GridPlay.SelectedIndex = -1 Then Exit Sub

        AliasOn = Trim(Mid(GridPlay.Items(GridPlay.SelectedIndex), 1, 12))
        GridPlayIndex = GridPlay.SelectedIndex
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        LoadIndividual()
        Cursor = Cursors.Default
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Resets the per-player totals, loads the player record and fills the header. It then runs
    ''' CompileSGL and sorts the rows. The totals must be zeroed first because CompileSGL only adds
    ''' to them.
    ''' </summary>
    Public Sub LoadIndividual()

        On Error GoTo L0

        Dim OutPut(5) As String

        GridPlaySGL.Items.Clear()
        SGLtopData = 0
        SGLtopPer = 0
        SGLlatestPart = ""

        MostRecent = 0
        SGLTTLPoint = 0
        SGLTTLParticipate = 0
        SGLTtlTourneySearched = 0
        LoadPLayerData(AliasOn)
        ' Unknown alias: the header shows placeholders, but the tournament scan still runs on the
        ' alias.
        If FoundPLayerRecord = False Then
            ClearHead()
            picRep.Image = labUnknown.Image
            labWho.Text = "Not able to retrieve " & AliasOn & "'s database record."
            labFull.Text = "Database Record N/A"
            labAlias.Text = "Alias: " & AliasOn

        Else
            labWho.Text = ""
            labAlias.Text = "Alias: " & Trim(PlayM.NickName)

            labFull.Text = RTFName(1, 0)
            labAlias.Text = "Alias: " & Trim(PlayM.NickName)
            OutPut(1) = WRating(PlayM.Handicap)
            ' Last25match is a fixed-width text field. Characters 6-10 feed Skill-B, and
            ' characters 1-5 hold a value where zero shows as N/A.
            OutPut(2) = WRating(Val(Trim(Mid(PlayM.Last25match, 6, 5))))
            OutPut(3) = IIf(PlayM.LastHandiFactor = 0, "N/A", PlayM.LastHandiFactor)
            OutPut(4) = IIf(Val(Trim(Mid(PlayM.Last25match, 1, 5))) = 0, "N/A", Val(Trim(Mid(PlayM.Last25match, 1, 5))))
            OutPut(5) = EloCurrentFromCSV(Trim(PlayM.NickName), PlayM.Handicap)

            labSkill.Text = "Skill-A: " & OutPut(1) & vbCrLf & "Skill-B :" & OutPut(2) & vbCrLf & "8BAVG :" & OutPut(3) & vbCrLf & "ELO-R :" & OutPut(5)
            labLeague.Text = RTleagueC(PlayM.spareLong)
            labCity.Text = Trim(PlayM.City)
            LoadShooterPic(AliasOn)
        End If
        CompileSGL()
        SortMePlay(2, GridPlaySGL)
        GridPlaySGL.Visible = True
        labBack.Text = "(Hit Escape to return to player's list)"

        If Participation = True Then
            labBR.Enabled = False
        End If

        frmPrinting.ScreenControl = 19

        If Participation Then

            labHead2.Text = "TOURNAMENT".PadRight(25, " ") & " DATE".PadRight(10, " ") & "GAME".PadRight(10, " ") & " FORMAT".PadRight(9, " ") & " FINAL RANK".PadRight(12, " ") & "  PARTI.   ROSTER"

        Else

            labHead2.Text = "TOURNAMENT".PadRight(25, " ") & " DATE".PadRight(10, " ") & "GAME".PadRight(10, " ") & " FORMAT".PadRight(9, " ") & " FINAL RANK".PadRight(12, " ") & "  POINTS   ROSTER"

        End If

        picPrint2.Visible = True
        labPoint.Text = "Total Points: " & SGLTTLPoint
        labPlayed.Text = "Total Participation: " & SGLTTLParticipate & " events"
        labSearch.Text = "Closed Tourney Searched: " & SGLTtlTourneySearched
        labRecent.Text = "Last Tourney: " & SGLlatestPart

        If SGLtopData = 0 Then
            labTop5.Text = "Average Finishing Rank: NO DATA"
            lblUnder.Visible = False
        Else
            ' The average rank is the ratio of SGLtopPer to SGLtopData as a rounded percent. For
            ' example, 1.2 / 4 * 100 = 30 gives "Top 30 %", and 30 is at most 40, so lblUnder is
            ' shown.
            OutPut(1) = Math.Round(SGLtopPer / SGLtopData * 100)
            labTop5.Text = "Average Finishing Rank: Top " & OutPut(1) & " %"

            If Val(OutPut(1)) <= 40 Then
                lblUnder.Visible = True
            Else
                lblUnder.Visible = False
            End If

        End If

        Exit Sub

L0:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Scans the random-access player file record by record for the alias and sets
    ''' FoundPLayerRecord on a match. On no match PlayM keeps the last record read, so callers must
    ''' check the flag before using PlayM.
    ''' </summary>
    Private Sub LoadPLayerData(ByVal TheAlias As String)

        On Error GoTo L0

        FoundPLayerRecord = False
        ' Matching is by whole nickname, case-insensitive and trimmed: "JO" does not match "JOHN".
        TheAlias = UCase(Trim(TheAlias))
        ' File number 4 is closed first in case an earlier failed read left it open.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))

        Do Until EOF(4)

            FileGet(4, PlayM)

            ' Records with the Used flag set are skipped and never match.
            If Not PlayM.Used Then
                If Trim(UCase(PlayM.NickName)) = TheAlias Then
                    FoundPLayerRecord = True
                    Exit Do
                End If
            End If

        Loop

        FileClose(4)

        Exit Sub
L0:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub
    ''' <summary>
    ''' Uses the player's JPG from the picture folder when a user file is logged in and the file
    ''' exists. Otherwise it uses a stock image: 42 for teams, 40 for male, 41 for female. If
    ''' neither gender flag is set, the earlier image stays. The result is fitted into picRep, which
    ''' the printout draws.
    ''' </summary>
    Private Sub LoadShooterPic(ByVal CatYou As String)

        On Error GoTo L0

        If UserFileLogged Then
            If System.IO.File.Exists(GamePath & PicPath & CatYou & ".jpg") Then
                LoadFSpic(picPerson, GamePath & PicPath & CatYou & ".jpg")
            Else
                If PlayM.IsAteam Then
                    picPerson.Image = Pool.ImageList4.Images(42)
                Else
                    If PlayM.Male Then picPerson.Image = Pool.ImageList4.Images(40)
                    If PlayM.Female Then picPerson.Image = Pool.ImageList4.Images(41)
                End If
            End If
        Else
            If PlayM.IsAteam Then
                picPerson.Image = Pool.ImageList4.Images(42)
            Else
                If PlayM.Male Then picPerson.Image = Pool.ImageList4.Images(40)
                If PlayM.Female Then picPerson.Image = Pool.ImageList4.Images(41)
            End If

        End If

        FitMyPic(picPerson, picRep)

        Exit Sub
L0:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub
    ''' <summary>
    ''' Counts every closed tournament as searched, even those later skipped. In points mode, events
    ''' with Tsingle 5 or TRanMan 4 are skipped.
    ''' </summary>
    Private Sub CompileSGL()

        On Error GoTo L1

        Dim A, B, C As Short

        For A = 0 To lstTMN.Items.Count - 1
            OpenTourFile(CStr(lstTMN.Items(A)))
            If BadTMNFile Then Continue For

            If Tourd.Tclose = True Then
                SGLTtlTourneySearched += 1

                If Not Participation Then
                    If (Tourd.Tsingle = 5) Or (Tourd.TRanMan = 4) Then Continue For
                End If

                ' PlayList returns the roster size for the loaded tournament, used as the upper
                ' bound of the name scan.
                HowMany = PlayList()

                For B = 1 To HowMany
                    ' This comparison is exact and case-sensitive on trimmed names, unlike the
                    ' case-insensitive match used to find the player record.
                    If Trim(Tourd.TPlayName(B)) = AliasOn Then

                        SGLTTLParticipate += 1
                        ' Only a strictly later EventDate replaces the latest event, so of two
                        ' events on the same date the first one listed is kept.
                        If Tourd.EventDate > MostRecent Then
                            MostRecent = Tourd.EventDate
                            SQLT.Name = UCase(Trim(Tourd.Tname))
                            SQLT.MyDate = Trim(MakeDate(Tourd.EventDate, True))
                            SGLlatestPart = UCase(SQLT.Name) & " " & SQLT.MyDate
                            ' Jumping out on the first match counts a tournament once, even if the
                            ' alias appears twice in its roster.
                            GoTo L0
                        Else

                            GoTo L0
                        End If
                    End If
                Next
                ' Reached only when the alias is absent, so no rank row is built for that
                ' tournament.
                Continue For
L0:
                LoadPosTourd()

                ' Format 4 needs its cutoff set from definitions 6 and 7 before the ranks are
                ' loaded.
                If Tourd.Tsingle = 4 Then

                    Pool.SetModCutoff(Tourd.TDefinition(6), Tourd.TDefinition(7), Brack, HowMany)

                End If

                ' LoadTourRank builds the standings, and GetManRankSGL then adds this event's row
                ' to the result grid.
                LoadTourRank(2, CShort(Tourd.Tsingle), Brack, True)
                GetManRankSGL()
            End If
        Next A

        Exit Sub
L1:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub

End Class
