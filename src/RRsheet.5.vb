' Builds HTML tables from the DG1 grid for the sheet named in LastSheetOpen, writes the result to
' a file and opens it with RunShellExecute. Each of the three table builders uses the same title
' rule, taken from TourRR.TRobinName(1) or the upper-cased tournament name, and each skips
' different grid columns. The form also loads images through a stream that it closes before
' returning, freezes criteria from a label click, and sorts DG1 rows with a comparer built from a
' column list.
Partial Public Class RRsheet
        Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The header text comes from SmallCStatHead, indexed by grid column position, not from the
    ''' grid's own headers. Cells use EditedFormattedValue, so the table shows the formatted text on
    ''' screen, including an edit in progress.
    ''' </summary>
    Private Function DG1STATtoHTML() As String
        On Error GoTo ErrorHandler
        Dim strTextX, strTextY, strTIT As String

        ' A robin name that is blank or only spaces falls back to the tournament name in upper
        ' case.
        If Trim(TourRR.TRobinName(1)) = "" Then
            strTIT = UCase(Trim(Tour.Tname))
        Else
            strTIT = Trim(TourRR.TRobinName(1))
        End If

        strTextY = "<TABLE cellspacing=0 align='left' BORDER=1 FONTSIZE=1 CELLPADDING=2>"
        strTextY = strTextY + "<TR><TH colspan=14 align='center'><font size='2'>" & strTIT & "</FONT></TH></TR>"
        strTextY = strTextY + "<TR>"

        For Each C As DataGridViewColumn In DG1.Columns
            strTextY = strTextY + "<TH align='center'><font size='1'>" & SmallCStatHead(C.Index) & "</FONT></TH>"
        Next

        strTextY = strTextY + "</TR>"

        For Each R As DataGridViewRow In DG1.Rows
            strTextY = strTextY & "<TR>"
            For Each C As DataGridViewCell In R.Cells
                strTextY = strTextY + "<TD align='center'><font size='1'>" & C.EditedFormattedValue.ToString & "</FONT></TD>"
            Next
            strTextY = strTextY & "</TR>"
        Next

        strTextY = strTextY & "</TABLE>"
        DG1STATtoHTML = strTextY

        Exit Function

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ' Resume Next continues at the statement after the error once it has been reported, so the
        ' caller can receive a partly built table.
        Resume Next

    End Function

    ''' <summary>
    ''' Column 1 is skipped in both the header loop and the body loop, which keeps headers and cells
    ''' aligned. Column 7's header is replaced with "SESSION #". With 9 grid columns, 8 are written,
    ''' which matches the title's colspan of 8.
    ''' </summary>
    Private Function DG1ROUNDtoHTML() As String
        On Error GoTo ErrorHandler
        Dim strTextX, strTextY, strTIT As String
        Dim rx, cx As Int16

        If Trim(TourRR.TRobinName(1)) = "" Then
            strTIT = UCase(Trim(Tour.Tname))
        Else
            strTIT = Trim(TourRR.TRobinName(1))
        End If

        strTextY = "<TABLE cellspacing=0 align='left' BORDER=1 FONTSIZE=1 CELLPADDING=2>"
        strTextY = strTextY + "<TR><TH colspan=8 align='center'><font size='2'>" & strTIT & "</FONT></TH></TR>"
        strTextY = strTextY + "<TR>"

        For cx = 0 To DG1.ColumnCount - 1
            If cx <> 1 Then
                If cx = 7 Then
                    strTextY = strTextY + "<TH align='center'><font size='1'>" & "SESSION #" & "</FONT></TH>"
                Else
                    strTextY = strTextY + "<TH align='center'><font size='1'>" & Trim(DG1.Columns(cx).HeaderCell.Value.ToString) & "</FONT></TH>"
                End If
            End If
        Next

        strTextY = strTextY + "</TR>"

        For rx = 0 To DG1.RowCount - 1
            strTextY = strTextY & "<TR>"
            For cx = 0 To DG1.ColumnCount - 1
                If cx <> 1 Then
                    ' Convert.ToString turns Nothing and DBNull into an empty string, so empty
                    ' cells produce empty table cells instead of raising an error.
                    strTextY = strTextY + "<TD align='center'><font size='1'>" & Trim(Convert.ToString(DG1.Rows(rx).Cells(cx).Value)) & "</FONT></TD>"
                End If
            Next
            strTextY = strTextY & "</TR>"
        Next

        strTextY = strTextY & "</TABLE>"
        DG1ROUNDtoHTML = strTextY

        Exit Function

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Function
    ''' <summary>
    ''' Column 0 is left out of both loops. A 4-column grid therefore yields 3 table columns,
    ''' matching colspan=3.
    ''' </summary>
    Private Function DG1ROSTERtoHTML() As String
        On Error GoTo ErrorHandler
        Dim strTextY, strTIT As String
        Dim rx, cx As Int16

        If Trim(TourRR.TRobinName(1)) = "" Then
            strTIT = UCase(Trim(Tour.Tname))
        Else
            strTIT = Trim(TourRR.TRobinName(1))
        End If

        strTextY = "<TABLE cellspacing=0 align='left' BORDER=1 FONTSIZE=1 CELLPADDING=2>"
        strTextY = strTextY + "<TR><TH colspan=3 align='center'><font size='2'>" & strTIT & "</FONT></TH></TR>"
        strTextY = strTextY + "<TR>"

        For cx = 1 To DG1.ColumnCount - 1
            strTextY = strTextY + "<TH align='center'><font size='1'>" & Trim(DG1.Columns(cx).HeaderCell.Value.ToString) & "</FONT></TH>"
        Next

        strTextY = strTextY + "</TR>"

        For rx = 0 To DG1.RowCount - 1
            strTextY = strTextY & "<TR>"
            For cx = 1 To DG1.ColumnCount - 1
                strTextY = strTextY + "<TD align='center'><font size='1'>" & Trim(Convert.ToString(DG1.Rows(rx).Cells(cx).Value)) & "</FONT></TD>"
            Next
            strTextY = strTextY & "</TR>"
        Next

        strTextY = strTextY & "</TABLE>"
        DG1ROSTERtoHTML = strTextY

        Exit Function

ErrorHandler:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Function

    ''' <summary>
    ''' The wait cursor and DoEvents let the form repaint before the file is written. LastSheetOpen
    ''' picks both the file name and the builder. Any other value restores the cursor and exits
    ''' without writing anything.
    ''' </summary>
    Private Sub lblToHtml_Click(sender As Object, e As EventArgs) Handles lblToHtml.Click
        On Error GoTo ProcError
        Dim Htmfile As String, myHtmfile As System.IO.StreamWriter

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Select Case LastSheetOpen

            Case Is = "STAT"

                Htmfile = "match.html"
                ' CreateText overwrites any existing file at the path built from GamePath,
                ' HTMLPath and the file name.
                myHtmfile = System.IO.File.CreateText(GamePath & HTMLPath & Htmfile)
                myHtmfile.WriteLine(DG1STATtoHTML)

            Case Is = "ROSTER"

                Htmfile = "roster.html"
                myHtmfile = System.IO.File.CreateText(GamePath & HTMLPath & Htmfile)
                myHtmfile.WriteLine(DG1ROSTERtoHTML)

            Case Is = "ROUND"

                Htmfile = "roundset.html"
                myHtmfile = System.IO.File.CreateText(GamePath & HTMLPath & Htmfile)
                myHtmfile.WriteLine(DG1ROUNDtoHTML)

            Case Else
                Me.Cursor = Cursors.Default
                Exit Sub
        End Select

        ' The writer is closed before the shell opens the file, so the viewer reads complete
        ' content.
        myHtmfile.Close()
        myHtmfile.Dispose()
        Application.DoEvents()

        Call RunShellExecute("open", GamePath & HTMLPath & Htmfile, 0, 0, 1)
        Me.Cursor = Cursors.Default

        Exit Sub

ProcError:
        ' Error 5 resumes silently. Any other error falls through to ErrorNotice and then resumes
        ' at the next statement.
        Select Case Err.Number
            Case 5
                Resume Next
            Case Else

        End Select
ProcError1:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        ' The freeze applies only while the label is shown in DarkRed.
        If Me.Label2.ForeColor = Color.DarkRed Then
            Call FreezeCriteria(True)
        End If
    End Sub

    Private Sub labIM_Click(sender As Object, e As EventArgs) Handles labIM.Click, PictureBox14.Click

        RC = MsgBox("Background images are now standardized for all formats, and set in menu ""Settings and Defaults"" using the drop-down listing at the top-right.  Unless already done, you will be offered to download a free collection of optimized background images from cuesports.example. The selection now remains active between sessions.", MsgBoxStyle.OkOnly, GameName)

    End Sub


    ''' <summary>
    ''' The stream-decoded bitmap is copied onto a new bitmap with the same size and pixel format.
    ''' The returned image therefore does not depend on the stream, which is closed in Finally even
    ''' when decoding throws.
    ''' </summary>
    Private Function SafeImageFromFile(ByVal FilePath As String) As Image
        Dim WorkWith As Bitmap = Nothing

        fsIMG = New System.IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read)
        Try

        Using bmpTemp As New Bitmap(fsIMG)

            WorkWith = New Bitmap(bmpTemp.Width, bmpTemp.Height, bmpTemp.PixelFormat)

            Using g As Graphics = Graphics.FromImage(WorkWith)
                g.DrawImage(bmpTemp, Point.Empty)
                'send all the buffered drawing of that image to the Image.
                'if you remember, nothing is guaranteed to be drawn until you flush.
                g.Flush()
            End Using
        End Using

        Finally
            fsIMG.Close()
        End Try
        Return WorkWith
    End Function

    ''' <summary>
    ''' Sorts the grid rows by the columns of SortList in order, each ascending when its Boolean is
    ''' True (SortColumnsForm builds the list).
    ''' </summary>
    Public Sub PerformSort(ByVal SortList As List(Of KeyValuePair(Of DataGridViewColumn, Boolean)))
        ' DataGridView.Sort with an IComparer reorders the rows directly and raises an exception
        ' if the grid has a DataSource.
        DG1.Sort(New GridRowComparer(SortList))
    End Sub

End Class
