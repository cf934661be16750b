' Turns the league scorecard form into shareable output: an HTML table opened in the default
' viewer, an image of the form saved as BMP or JPEG, a printed or previewed page, and a blank
' printed scorecard. DG1toHTML reads the round-card arrays and the grid DGH, and walks the same
' row layout twice, home side then visiting side, into one table. Screen capture goes through
' GetFormImage, and each caller stores the result in m_PrintBitmap, which the PrintPage handler
' later draws. PrintFormBLT must therefore fill m_PrintBitmap and create m_PrintDocument before
' printing starts. A trimmed TourRR.TRobinName(2) of "ZOOM" switches capture to 125% scale, paper
' to Legal and page placement to a fixed top-left point.
Imports System.Drawing.Bitmap
Imports System.IO 'read/write files
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one HTML table with a title row, then a header row, the player rows and two summary
    ''' rows for the home side, then the same block again for the visiting side. Every row has 12 +
    ''' 4 × TourRR.TRRMatchPerRnd(1) cells, so its columns line up with the title row.
    ''' </summary>
    Private Function DG1toHTML() As String
        'HTML passed to the web browser for PUBLIC purposes
        On Error GoTo WebViewError

        Dim align_column As Short
        Dim X As Integer
        Dim InHomeF As Boolean = True
        ' Only indices 1 to 9 are used. Index 6, "&nbsp", also serves as the filler for every
        ' blank, zero or spacer cell in the body.
        Dim fields_to_show(16) As String
        Dim i, j As Short
        Dim InColumnP As Short
        Dim InHomeTeam As String
        Dim TableString As String

        Dim InHomeAVG As String

        Dim InHomeID As String, InHomeName As String, InHomeFF As String, InHomeVS As String, InHomePoints As String

        'Field Headings
        fields_to_show(1) = "R"
        ' Slot 2 is never printed from this array; the header loop puts the team alias there
        ' instead.
        fields_to_show(2) = "T"            'remember this takes place of actual field
        fields_to_show(3) = "FF"
        fields_to_show(4) = "ID"
        fields_to_show(5) = "AVG"
        fields_to_show(6) = "&nbsp"
        fields_to_show(7) = "VS"
        fields_to_show(8) = "PTS"
        fields_to_show(9) = "FT"

        Dim strHeaderText As String = labTourRound.Text & " / ROUND #" & CStr(RoundInPlay) & " / " & labSessionInfo.Text
        'print scorecard header
        TableString = "<TABLE cellspacing=0 align='left' BORDER=1 FONTSIZE=1 CELLPADDING=2><TR>"
        ' The span is 5 player columns, 1 spacer, 4 columns per match and 6 summary columns. For
        ' example, 3 matches per round give 12 + 3 × 4 = 24.
        TableString &= "<TH colspan=" & CStr(12 + (TourRR.TRRMatchPerRnd(1) * 4)) & " align='center'><font size='2'>" + strHeaderText + "</FONT></TH></TR><TR>"

' This label is the jump target for the second pass, when InHomeF is False, so everything below
' the title row is emitted once per side. No error handler sends control here.
WebViewError2:
        'Column Headers 
        InHomeTeam = IIf(InHomeF, RCard.HomeTeamAlias(RoundInPlay, RoundMatchNUmber), RCard.VisiTeamAlias(RoundInPlay, RoundMatchNUmber))

        For i = 1 To 9
            If i = 2 Then
                TableString &= "<TH align='center'><font size='1'>" & InHomeTeam & "</FONT></TH>"
            ElseIf i = 6 Then
                For j = 1 To TourRR.TRRMatchPerRnd(1)
                    For column_width As Short = 6 To 9
                        TableString &= "<TH align='center'><font size='1'>" & fields_to_show(column_width) & "</FONT></TH>"
                    Next
                Next
                ' Setting i to 9 lets Next raise it to 10 and end the loop, so headers 7 to 9 are
                ' not printed a second time after the per-match block.
                i = 9       'fast-forward to field #9
            Else
                TableString &= "<TH align='center'><font size='1'>" & fields_to_show(i) & "</FONT></TH>"
            End If
        Next
        ' This spacer sits between the last match block and the six summary headers, matching the
        ' spacer that player rows emit after their match loop.
        TableString &= "<TH align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TH>"

        'that's the summary fields at the end of the row
        TableString &= "<TH align='center'><font size='1'>" & "WIN" & "</FONT></TH>"
        TableString &= "<TH align='center'><font size='1'>" & "PTS" & "</FONT></TH>"

        TableString &= "<TH align='center'><font size='1'>" & "ERO" & "</FONT></TH>"
        TableString &= "<TH align='center'><font size='1'>" & "1ST" & "</FONT></TH>"
        TableString &= "<TH align='center'><font size='1'>" & "ZIP" & "</FONT></TH>"
        TableString &= "<TH align='center'><font size='1'>" & "N/S" & "</FONT></TH>"


        TableString &= "</TR>"


        ' Rows 1 to TeamNum + Substitutes are player slots; the last two iterations build the
        ' HCP/PTS/WIN label row and the row of values under it.
        For i = 1 To TeamNum + Substitutes + 2
            TableString &= "<TR>"

            'team summary rows
            If i > (TeamNum + Substitutes) Then
                ' The five-column span plus the spacer cell line up with the R, team, FF, ID and
                ' AVG columns and the spacer that follows them.
                TableString &= "<TD colspan=5 align='center'><font size='1'>" & "</FONT></TD>"
                TableString &= "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"
                'multiple times, all TH cells are dummies
                For align_column = 1 To TourRR.TRRMatchPerRnd(1)
                    If i = TeamNum + Substitutes + 1 Then
                        TableString &= "<TH align='center'><font size='1'>" & "HCP" & "</FONT></TH>"
                        TableString &= "<TH align='center'><font size='1'>" & "PTS" & "</FONT></TH>"
                        TableString &= "<TH align='center'><font size='1'>" & "WIN" & "</FONT></TH>"
                        TableString &= "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"

                    ElseIf i = TeamNum + Substitutes + 2 Then
                        ' The values are read from the two grid rows just after the last player
                        ' slot's row. For example, if that slot maps to row 10, HCP and PTS come
                        ' from row 11 at ColPoints(j) − 1 and ColPoints(j), and WIN comes from row
                        ' 12 at ColPoints(j) − 1.
                        InColumnP = IIf(InHomeF, RowH(TeamNum + Substitutes), RowV(TeamNum + Substitutes))

                        TableString = TableString & "<TD align='center'><font size='1'>" &
                                                        DGH.Rows(InColumnP + 1).Cells(ColPoints(align_column) - 1).Value & "</FONT></TD>"
                        TableString = TableString & "<TD align='center'><font size='1'>" &
                                                        DGH.Rows(InColumnP + 1).Cells(ColPoints(align_column)).Value & "</FONT></TD>"
                        TableString = TableString & "<TD align='center'><font size='1'>" &
                                                        DGH.Rows(InColumnP + 2).Cells(ColPoints(align_column) - 1).Value & "</FONT></TD>"

                        TableString &= "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"

                    End If
                Next
                If i = TeamNum + Substitutes + 1 Then
                    ' The six-column span covers the WIN, PTS, ERO, 1ST, ZIP and N/S columns of
                    ' the rows above.
                    TableString = TableString & "<TD colspan=6 " & "align='center'><font size='1'>Overall Point: " & IIf(InHomeF, LabWinXH(6).Text, LabWinXV(6).Text) & "</FONT></TD>"
                ElseIf i = TeamNum + Substitutes + 2 Then
                    TableString = TableString & "<TD colspan=6 " & "align='center'><font size='1'>" & IIf(InHomeF, LabHdum1Win.Text, LabHdum2Win.Text) & "</FONT></TD>"
                End If
            Else

                'regular line up actual players
                InHomeName = Mid(IIf(InHomeF, RCard.HomeAlias(RoundInPlay, RoundMatchNUmber, i), RCard.VisiAlias(RoundInPlay, RoundMatchNUmber, i)), 1, 12)
                ' The name is cut to its first 12 characters by Mid before it reaches the table.
                InHomeAVG = CStr(IIf(InHomeF, RCard.HomeAVG(RoundInPlay, RoundMatchNUmber, i), RCard.VisiAVG(RoundInPlay, RoundMatchNUmber, i)))
                ' An ID of 0 is shown as a blank cell rather than as the number.
                InHomeID = CStr(IIf(InHomeF, IIf(RCard.HomeID(RoundInPlay, RoundMatchNUmber, i) = 0, fields_to_show(6), RCard.HomeID(RoundInPlay, RoundMatchNUmber, i)), IIf(RCard.VisiID(RoundInPlay, RoundMatchNUmber, i) = 0, fields_to_show(6), RCard.VisiID(RoundInPlay, RoundMatchNUmber, i))))
                ' A set forfeit flag shows as "X"; otherwise the cell is blank.
                InHomeFF = CStr(IIf(InHomeF, IIf(RCard.HomeFF(RoundInPlay, RoundMatchNUmber, i), "X", fields_to_show(6)), IIf(RCard.VisiFF(RoundInPlay, RoundMatchNUmber, i), "X", fields_to_show(6))))

                ' The row label is the side letter followed by the slot number, for example "H3"
                ' or "V3".
                TableString = TableString & "<TD align='center'><font size='1'>" & IIf(InHomeF, "H", "V") & i & "</FONT></TD>"
                TableString = TableString & "<TD align='center'><font size='1'>" & InHomeName & "</FONT></TD>"
                TableString = TableString & "<TD align='center'><font size='1'>" & InHomeFF & "</FONT></TD>"
                TableString = TableString & "<TD align='center'><font size='1'>" & InHomeID & "</FONT></TD>"
                TableString = TableString & "<TD align='center'><font size='1'>" & InHomeAVG & "</FONT></TD>"

                'spacer cell
                TableString = TableString & "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"

                For j = 1 To TourRR.TRRMatchPerRnd(1)

                    InHomeVS = CStr(IIf(InHomeF, RCard.HomeVS(RoundInPlay, RoundMatchNUmber, j, i), RCard.VisiVS(RoundInPlay, RoundMatchNUmber, j, i)))
                    ' A VS value of "0" means no opponent and shows blank. Any other value gets
                    ' the opposite side's letter, so a home player facing slot 4 shows "V4".
                    If Trim(InHomeVS) = "0" Then
                        InHomeVS = fields_to_show(6)
                    Else
                        InHomeVS = IIf(InHomeF, "V", "H") & InHomeVS
                    End If
                    InHomePoints = CStr(IIf(InHomeF, RCard.HomePoints(RoundInPlay, RoundMatchNUmber, j, i), RCard.VisiPoints(RoundInPlay, RoundMatchNUmber, j, i)))

                    TableString = TableString & "<TD align='center'><font size='1'>" & InHomeVS & "</FONT></TD>"
                    TableString = TableString & "<TD align='center'><font size='1'>" & InHomePoints & "</FONT></TD>"

                    ' Only the first of the four feat flags that is set gets printed, through
                    ' CXdesc. The GoTo skips the blank cell, so each match still gets exactly one
                    ' feat column.
                    For X = 1 To 4
                        If IIf(InHomeF, RCard.HomeFeat(RoundInPlay, RoundMatchNUmber, j, i, X), RCard.VisiFeat(RoundInPlay, RoundMatchNUmber, j, i, X)) Then
                            TableString = TableString & "<TD align='center'><font size='1'>" & CXdesc(X) & "</FONT></TD>"
                            GoTo PrintMsg
                        End If
                    Next X
                    TableString = TableString & "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"
PrintMsg:
                    ' The spacer is emitted only between matches; the spacer after the loop closes
                    ' the last match, so every match takes four cells.
                    If j < TourRR.TRRMatchPerRnd(1) Then
                        TableString = TableString & "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"
                    End If
                Next
                TableString = TableString & "<TD align='center'><font size='1'>" & fields_to_show(6) & "</FONT></TD>"

                'end column summary fields Win/Pts/ERO/1ST/ZIP/NS
                TableString &= "<TD align='center'><font size='1'>" & DGH.Rows(IIf(InHomeF, RowH(i), RowV(i))).Cells(colwinsTTL).Value & "</FONT></TD>"
                TableString &= "<TD align='center'><font size='1'>" & DGH.Rows(IIf(InHomeF, RowH(i), RowV(i))).Cells(colptsTTL).Value & "</FONT></TD>"

                ' The four colXploitTTL columns feed the ERO, 1ST, ZIP and N/S headers, in that
                ' order.
                TableString &= "<TD align='center'><font size='1'>" & DGH.Rows(IIf(InHomeF, RowH(i), RowV(i))).Cells(colXploitTTL(1)).Value & "</FONT></TD>"
                TableString &= "<TD align='center'><font size='1'>" & DGH.Rows(IIf(InHomeF, RowH(i), RowV(i))).Cells(colXploitTTL(2)).Value & "</FONT></TD>"
                TableString &= "<TD align='center'><font size='1'>" & DGH.Rows(IIf(InHomeF, RowH(i), RowV(i))).Cells(colXploitTTL(3)).Value & "</FONT></TD>"
                TableString &= "<TD align='center'><font size='1'>" & DGH.Rows(IIf(InHomeF, RowH(i), RowV(i))).Cells(colXploitTTL(4)).Value & "</FONT></TD>"
            End If 'row in the cell card

            TableString &= "</TR>"
        Next

        ' After the home pass, the flag is flipped and control jumps back for the visiting pass.
        ' The second time through, the flag is already False, so execution falls through and the
        ' table is closed.
        If InHomeF Then
            InHomeF = False
            GoTo WebViewError2
        End If

        TableString &= "</TABLE>"
        DG1toHTML = TableString

        Exit Function

WebViewError:

        ' Resume Next carries on after the failing statement, so the rest of the table is still
        ' built and returned, but the cell that failed is left out.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Function

    ''' <summary>
    ''' Every click overwrites the same DatabaseTemp.html under GamePath &amp; HTMLPath with a fresh
    ''' table.
    ''' </summary>
    Private Sub lblToHtml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblToHtml.Click

        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor show before the table is built.
        System.Windows.Forms.Application.DoEvents()

        Dim strJunk As String = "DatabaseTemp.html"
        Dim sr As StreamWriter = File.CreateText(GamePath & HTMLPath & strJunk)
        sr.WriteLine(DG1toHTML())
        sr.Close()

        ' The file is opened with the "open" verb, so whatever program is associated with .html
        ' displays it.
        RunShellExecute("open", GamePath & HTMLPath & strJunk, 0, 0, 1)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns a new bitmap of the form's client area, or of the whole window when with_decoration
    ''' is True. It may be scaled to 125% in ZOOM mode.
    ''' </summary>
    Public Function GetFormImage(ByVal frm As Form, Optional ByVal with_decoration As Boolean = False) As Bitmap

        ' Get a Graphics object for the form.
        Dim frm_gr As Graphics = frm.CreateGraphics
        Dim wid As Integer
        Dim hgt As Integer
        ' The decorated size and the window DC take in the title bar and borders; otherwise only
        ' the client rectangle is copied.
        If with_decoration Then
            wid = frm.Width
            hgt = frm.Height
        Else
            wid = frm.ClientSize.Width
            hgt = frm.ClientSize.Height
        End If

        ' Make the result bitmap.
        Dim bm As Bitmap = New Bitmap(wid, hgt, frm_gr)
        Dim bm_gr As Graphics = Graphics.FromImage(bm)
        Dim bm_dc As IntPtr = bm_gr.GetHdc

        ' Draw the form onto the Bitmap.
        Dim frm_dc As IntPtr
        If with_decoration Then
            frm_dc = GetWindowDC(frm.Handle)
        Else
            frm_dc = frm_gr.GetHdc
        End If
        BitBlt(bm_dc, 0, 0, wid, hgt, frm_dc, 0, 0, SRCCOPY)
        bm_gr.ReleaseHdc(bm_dc)
        ' Only the DC taken from frm_gr is handed back to that Graphics object; the bitmap DC is
        ' released in every case.
        If Not with_decoration Then frm_gr.ReleaseHdc(frm_dc)

        ' ZoomScoreSheet takes bm ByRef and replaces it with the enlarged copy, so the scaled
        ' image is what gets returned.
        If Trim(TourRR.TRobinName(2)) = "ZOOM" Then ZoomScoreSheet(bm)

        Return bm

    End Function

    ''' <summary>
    ''' Draws m_PrintBitmap, which the caller must have set before printing, as the only page.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        ' Center the bitmap within the margins.
        Dim X As Integer = _
            e.MarginBounds.X + _
            (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        ' With zero margins on landscape Letter, the margin height is 850. A 600-pixel-tall bitmap
        ' then gives Y = 0 + (850 − 600) \ 2 = 125. X is computed but the drawing below uses a
        ' fixed left offset of 10.
        Dim Y As Integer = _
            e.MarginBounds.Y + _
            (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2

        ' Draw the bitmap at the left edge, vertically centered unless zoomed.
        If Trim(TourRR.TRobinName(2)) = "ZOOM" Then
            e.Graphics.DrawImage(m_PrintBitmap, 10, 15)
        Else
            e.Graphics.DrawImage(m_PrintBitmap, 10, Y)
        End If

        ' The whole scorecard is always one page.
        e.HasMorePages = False

    End Sub
    ''' <summary>
    ''' Also leaves the captured image in m_PrintBitmap, where PrintPage would draw it.
    ''' </summary>
    Public Sub SaveFormImage(ByVal frm As Form, ByVal file_name As String, Optional ByVal with_decoration As Boolean = False, Optional ByVal image_format As System.Drawing.Imaging.ImageFormat = Nothing)
        m_PrintBitmap = GetFormImage(frm, with_decoration)

        ' When no format is passed, the file is written as BMP whatever extension file_name has.
        If image_format Is Nothing Then image_format = System.Drawing.Imaging.ImageFormat.Bmp
        m_PrintBitmap.Save(file_name, image_format)

    End Sub
    ''' <summary>
    ''' Unlike GetFormImage, with_decoration defaults to True here, so the title bar is printed
    ''' unless the caller says otherwise.
    ''' </summary>
    Public Sub PrintFormBLT(ByVal frm As Form, Optional ByVal with_decoration As Boolean = True, Optional ByVal PreviewOnly As Boolean = False)

        ' Get the form's image.
        m_PrintBitmap = GetFormImage(frm, with_decoration)

        ' Make the document.
        m_PrintDocument = New PrintDocument

        Try
            System.Windows.Forms.Application.DoEvents()

            ' Set the paper.
            Dim paper_size As PaperSize = Nothing
            Dim p As PaperSize = Nothing
            ' The sizes come from Pool.PrintDocument1's printer settings, not from the new
            ' document. The first entry whose RawKind equals Legal (ZOOM) or Letter (otherwise) is
            ' chosen.
            For Each p In Pool.PrintDocument1.PrinterSettings.PaperSizes
                If Trim(TourRR.TRobinName(2)) = "ZOOM" Then
                    If p.RawKind = System.Drawing.Printing.PaperKind.Legal Then   '8.5"x14" page
                        paper_size = p
                        Exit For
                    End If
                Else
                    If p.RawKind = System.Drawing.Printing.PaperKind.Letter Then '8.5"x11"
                        paper_size = p
                        Exit For
                    End If
                End If
            Next p
            ' The thrown exception is caught below and shown as a message box, and nothing is
            ' printed or previewed.
            If paper_size Is Nothing Then
                If Trim(TourRR.TRobinName(2)) = "ZOOM" Then
                    Throw New Exception("The current printer does not support legal paper size (8 1/2 x 14).")
                Else
                    Throw New Exception("The current printer does not support letter paper size (8 1/2 x 11).")
                End If
            End If

            ' Zero margins make e.MarginBounds cover the whole page, so the centring in PrintPage
            ' is measured from the paper edge.
            Dim myMargins As New Margins
            myMargins.Top = 0
            myMargins.Left = 0
            myMargins.Right = 0
            myMargins.Bottom = 0

            m_PrintDocument.DefaultPageSettings.PaperSize = paper_size
            m_PrintDocument.DefaultPageSettings.Landscape = True
            m_PrintDocument.DefaultPageSettings.Margins = myMargins

            ' The preview runs the same PrintPage handler; TopMost keeps the dialog above the
            ' form.
            If PreviewOnly = True Then
                PrintPreviewDialog1.Document = m_PrintDocument
                PrintPreviewDialog1.TopMost = True
                PrintPreviewDialog1.ShowDialog()
            Else
                ' Print.
                PrintDialog1.Document = m_PrintDocument
                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    m_PrintDocument.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                    m_PrintDocument.Print()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The result is set to True before anything else, and no path below assigns it again,
    ''' including cancel and errors.
    ''' </summary>
    Private Function SaveAsBLT() As Boolean
        SaveAsBLT = True
        On Error GoTo SaveAsTourError

        Dim FileToSave As String
        ' For example, a tour named "Spring", round 3, home alias "AA" and visiting alias "BB"
        ' give "Spring_Rnd3_AAVSBB".
        FileToSave = Trim(Tour.Tname) & "_Rnd" & CStr(RoundInPlay) & "_" & RCard.HomeTeamAlias(RoundInPlay, RoundMatchNUmber) & "VS" & RCard.VisiTeamAlias(RoundInPlay, RoundMatchNUmber)

        'turn scorecard into BLT then into a JPG
        m_PrintBitmap = GetFormImage(Me)

        SaveFileDialog1.InitialDirectory = PicPathEnv
        SaveFileDialog1.FileName = FileToSave
        SaveFileDialog1.Filter = "Tournament File (*.Jpeg)|*.Jpeg"
        SaveFileDialog1.Title = GameName & " / Saving current Scorecard"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Function

        ' The test is a case-insensitive search for ".jpeg" anywhere in the name, so "card.jpg"
        ' becomes "card.jpg.Jpeg" while "CARD.JPEG" is kept as it is.
        If InStr(LCase(SaveFileDialog1.FileName), ".jpeg") = 0 Then SaveFileDialog1.FileName = SaveFileDialog1.FileName & ".Jpeg"

        m_PrintBitmap.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)

        Exit Function

SaveAsTourError:
        ' Error 2 ends the save silently; error 75 shows a read-only hint and stops.
        If Err.Number = 2 Then Exit Function
        If Err.Number = 75 Then
            RC = MsgBox("Not able to save the scorecard, please verify that the file " & Trim(SaveFileDialog1.FileName) & " is not read-only and retry.", MsgBoxStyle.OkOnly, GameName)
            Exit Function
        Else
            RC = MsgBox("Unkown error while saving scorecard " & Path.GetFileName(SaveFileDialog1.FileName), MsgBoxStyle.OkOnly, GameName)
            ' After any other error, the message is shown and execution resumes at the next
            ' statement, so a failed Save still reaches Exit Function.
            Resume Next
        End If

    End Function

    ''' <summary>
    ''' The form is captured between the two FormatForPRT calls, so the JPEG shows the print layout.
    ''' The False call runs once SaveAsBLT returns, whether the user saved or cancelled.
    ''' </summary>
    Private Sub lblSaveJPG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSaveJPG.Click

        Call FormatForPRT(True)

        SaveAsBLT()

        Call FormatForPRT(False)

    End Sub


    ''' <summary>
    ''' Replaces MyImage with a copy scaled by sc. For example, an 800 × 600 capture becomes
    ''' CInt(800 × 1.25) × CInt(600 × 1.25) = 1000 × 750.
    ''' </summary>
    Private Sub ZoomScoreSheet(ByRef MyImage As Bitmap)

        'This procedure zooms the image
        Dim sc As Single
        sc = 1.25F      'Image Size Percentage - '1 = 100%, 1.25 = 125%

        ' The source is copied into its own bitmap first, and the scaled image is drawn from that
        ' copy.
        Dim resized As New Bitmap(MyImage)

        'let's try and zoom the bitmap here
        Dim screenshot2 As New Bitmap(CInt(resized.Width * sc), CInt(resized.Height * sc))
        Dim g3 As Graphics = Graphics.FromImage(screenshot2)
        g3.DrawImage(resized, 0, 0, CInt(screenshot2.Width) + 1, CInt(screenshot2.Height) + 1)

        ' Because the parameter is ByRef, the caller's variable now points at the enlarged bitmap.
        MyImage = screenshot2

    End Sub
    ''' <summary>
    ''' Uses MouseDown rather than Click so that the button can be read: left prints and any other
    ''' button previews, as the help text on labPBL says.
    ''' </summary>
    Private Sub lblPrintBlank_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblPrintBlank.MouseDown
        ' A blank card is refused once the lineup is confirmed; in that case blankMe is left as it
        ' was and PrintSheet is not called.
        If chkRosterConfirmed.Checked Then
            RC = MsgBox("This scorecard lineup is already confirmed, cannot print a blank.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        ' blankMe is raised before PrintSheet runs, so the sheet is printed without the lineup.
        blankMe = True
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call PrintSheet(False)
        Else
            Call PrintSheet(True)
        End If
        blankMe = True

        If Not Setting.LearnFlag(13) Then DidYou.PrepMe(13, False, False, False)

    End Sub

    ''' <summary>
    ''' Only shows guidance about printing blanks; it changes no state.
    ''' </summary>
    Private Sub labPBL_Click(sender As Object, e As EventArgs) Handles labPBL.Click
        RC = MsgBox("We strongly recommended confirming the team's lineups PRIOR to printing the scorecard in order to have Seldato fill-in all player's current averages and compute team handicaps." & vbCrLf & vbCrLf &
                    "Use this option only if confirming lineups PRIOR to game-time is not practical due to hardware availability or time constraint.  The teams will need to manually enter their lineups, fill-in all player's averages, and compute team handicaps (in which case a fresh ""Player Roster"" report is useful to supply all current averages)." & vbCrLf & vbCrLf &
                    "Left-click to print, right-click to preview.", MsgBoxStyle.OkOnly, GameName)
    End Sub
End Class
