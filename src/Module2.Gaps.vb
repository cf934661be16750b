Partial Module Module2

    ''' <summary>
    ''' Hall name and address block of the bracket page. On legal paper it names the organizer and
    ''' the event location from Tour.TgamingStamp, as the 64-bracket layouts print it.
    ''' </summary>
    Private Function HallBlock() As String
        If Paper128Legal = True Then
            Return "By: " & Trim(MyHall.Hall) & vbCrLf & "Event Location:" & vbCrLf & Trim(Mid(Tour.TgamingStamp, 13, 40)) & vbCrLf & Trim(Mid(Tour.TgamingStamp, 53, 40)) & vbCrLf & Trim(Mid(Tour.TgamingStamp, 93, 40))
        End If
        Return Trim(MyHall.Hall) & vbCrLf & Trim(MyHall.HStreet) & vbCrLf & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & "Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & Trim(MyHall.Hemail)
    End Function

    ''' <summary>
    ''' Hall block with its top-left corner at X, Y.
    ''' </summary>
    Private Sub Hall_Custom(ByVal e As Printing.PrintPageEventArgs, ByVal X As Single, ByVal Y As Single)
        strFormat.Alignment = StringAlignment.Near
        rectRoot = New RectangleF(X, Y, 300, 80)
        e.Graphics.DrawString(HallBlock(), FontA8, Brushes.Black, rectRoot, strFormat)
    End Sub

    ''' <summary>
    ''' Hall block in the bottom-left corner of the page.
    ''' </summary>
    Private Sub Hall_BotLeft(ByVal e As Printing.PrintPageEventArgs)
        Hall_Custom(e, e.MarginBounds.Left, e.MarginBounds.Bottom - 80)
    End Sub

    ''' <summary>
    ''' Hall block at the top right, below the line When_TopRight prints.
    ''' </summary>
    Private Sub Hall_BelowTR(ByVal e As Printing.PrintPageEventArgs)
        strFormat.Alignment = StringAlignment.Far
        rectRoot = New RectangleF(e.MarginBounds.Right - 300, e.MarginBounds.Top + 15, 300, 80)
        e.Graphics.DrawString(HallBlock(), FontA8, Brushes.Black, rectRoot, strFormat)
    End Sub

    ''' <summary>
    ''' Event date and draw time, as the main screen shows them (lblDate).
    ''' </summary>
    Private Sub When_TopRight(ByVal e As Printing.PrintPageEventArgs)
        TimePRT = ReturnDrawDate() & " @ " & ReturnDrawTime()
        strFormat.Alignment = StringAlignment.Far
        rectRoot = New RectangleF(e.MarginBounds.Right - 300, e.MarginBounds.Top, 300, 15)
        e.Graphics.DrawString(TimePRT, FontA8, Brushes.Black, rectRoot, strFormat)
    End Sub

    Private Sub When_BotLeft(ByVal e As Printing.PrintPageEventArgs)
        TimePRT = ReturnDrawDate() & " @ " & ReturnDrawTime()
        strFormat.Alignment = StringAlignment.Near
        rectRoot = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Bottom - 15, 300, 15)
        e.Graphics.DrawString(TimePRT, FontA8, Brushes.Black, rectRoot, strFormat)
    End Sub

    ''' <summary>
    ''' "Powered by" line in the bottom-right corner.
    ''' </summary>
    Private Sub Power_BotRight(ByVal e As Printing.PrintPageEventArgs)
        strFormat.Alignment = StringAlignment.Far
        rectRoot = New RectangleF(e.MarginBounds.Right - 300, e.MarginBounds.Bottom - 12, 300, 12)
        e.Graphics.DrawString("Powered by " & GameName & " / www." & PubWebName, FontSM6, Brushes.Black, rectRoot, strFormat)
    End Sub

End Module
