' Builds text for an upload form: a player's table label, an HTML table of player records, and a
' Base64 text export of the web picture. MyDatabase reads the player file into the lbDataUp list
' as fixed-width lines, then slices those lines back into HTML cells, so the padding used when the
' lines are built must match the Mid$ offsets used when they are cut. WhichTable and
' MakeBase64Image stand alone and only read shared state from Pool and module-level settings.
Option Explicit On

Imports System.IO
Partial Public Class frmUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the label of the first table, from 1 to MaxTable, where TheGuy is either player, or
    ''' an empty string if he is at none. When ShortVar(25) is 1, TimerOnline is set and Timer5 is
    ''' running, the table's timer text is appended. For example, a table whose TabOX is 7 gives
    ''' "&lt;apparatus&gt;# 7*&lt;clock&gt;(&lt;timer&gt;)".
    ''' </summary>
    Private Function WhichTable(ByVal TheGuy As String) As String

        Dim f As Short
        For f = 1 To MaxTable
            If Pool.lblP1(f).Text = TheGuy Or Pool.lblP2(f).Text = TheGuy Then

                If Newset.ShortVar(25) = 1 And TimerOnline = True Then

                    If Pool.Timer5.Enabled = True Then
                        WhichTable = Pool.CapIt(GameApparatus) & "# " & Trim(Str(TabOX(f))) & "*" & ClockChar & "(" & Pool.lblTimer(f).Text & ")"
                        Exit Function
                    Else
                        WhichTable = Pool.CapIt(GameApparatus) & "# " & Trim(Str(TabOX(f)))
                        Exit Function
                    End If
                Else

                    WhichTable = Pool.CapIt(GameApparatus) & "# " & Trim(Str(TabOX(f)))
                    Exit Function

                End If

            End If
        Next f

        WhichTable = ""
    End Function

    Private Function MyDatabase() As String

        On Error GoTo WTF

        Dim U As Short
        Dim ListString As String = ""
        Dim WholeLines As String = ""
        Dim WhoIsM As String = ""
        Dim SizeIT As String = ""
        lbDataUp.Items.Clear()
        ' Closing channel 4 first keeps FileOpen from failing if an earlier call left it open.
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        ' Reads every record in order; each FileGet fills PlayM with one record of Len(PlayM)
        ' bytes.
        Do Until EOF(4)
            FileGet(4, PlayM)
            ' Records with Used or IsAteam set are left out of the list.
            If PlayM.Used = False And PlayM.IsAteam = False Then
                If PlayM.Male = True Then
                    WhoIsM = "Male  "
                ElseIf PlayM.Female = True Then
                    WhoIsM = "Female"
                Else
                    WhoIsM = "      "
                End If

                ' The padding sets the column positions: League is padded to 3 characters and
                ' gender is always 6, so they sit at positions 104 and 107.
                lbDataUp.Items.Add(PlayM.NickName & " " & RTFName(1, False) & PlayM.City & PlayM.State & PlayM.Country & RTleagueC(CShort(PlayM.spareLong)).PadLeft(3, CChar(" ")) & WhoIsM & WRating(CInt(Val(Trim(PlayM.Handicap)))).PadRight(10, CChar(" ")))
            End If
        Loop
        Application.DoEvents()

        SizeIT = "<TABLE align='left' BORDER=0 FONTSIZE=2 CELLPADDING=2>"
        SizeIT &= "<TR>"
        SizeIT &= "<TD align='center'><font size='1'>Alias</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>Name</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>City</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>State</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>Country</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>League</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>Gender</FONT></TD>"
        SizeIT &= "<TD align='center'><font size='1'>Skill</FONT></TD>"
        SizeIT &= "</TR>"

        ListString = ListString + SizeIT

        WholeLines = ""
        Dim ONEline As String = ""

        ' Cuts each line as follows: alias 1–12, name 14–38, city 39–63, state 64–83, country
        ' 84–103, league 104–106, gender 107–112, and skill from 113 to the end.
        For U = 0 To lbDataUp.Items.Count - 1

            ONEline = CType(lbDataUp.Items(U), String)

            ListString = ListString & "<TR><TD align='center'><font size='1'>" & Mid$(ONEline, 1, 12) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 14, 25) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 39, 25) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 64, 20) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 84, 20) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 104, 3) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 107, 6) & "</FONT></TD>" & vbCrLf _
            & "<TD align='center'><font size='1'>" & Mid$(ONEline, 113) & "</FONT></TD></TR>" & vbCrLf

        Next U

        WholeLines = ""
        FileClose(4)
        ListString = ListString & "</TABLE>"
        MyDatabase = ListString

        Exit Function
' On any error, closes channel 4 and returns "ERROR" instead of HTML, so callers can test for that
' value.
WTF:
        FileClose(4)
        ErrorNotice("Error uploading database content. " & Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        MyDatabase = "ERROR"

    End Function

    ''' <summary>
    ''' Encodes Pool.picWEB as JPEG, converts the bytes to Base64, and writes them as a single line
    ''' to a .txt file named by the user.
    ''' </summary>
    Public Sub MakeBase64Image()
        Dim rawImage As Bitmap = Nothing
        Dim ins As Byte()
        Dim imageData As String = ""
        Dim mystream As MemoryStream

        If Pool.picWEB.Image Is Nothing Then
            RC = CShort(MsgBox("No Image", MsgBoxStyle.OkOnly, GameName))
        Else
            mystream = New MemoryStream
            rawImage = New Bitmap(Pool.picWEB.Image)
            rawImage.Save(mystream, Imaging.ImageFormat.Jpeg)
            ReDim ins(CInt(mystream.Length) - 1)
            ' Save leaves the stream position at the end, so it is rewound before the bytes are
            ' read back.
            mystream.Position = 0
            mystream.Read(ins, 0, CInt(mystream.Length))
            mystream.Close()
            imageData = Convert.ToBase64String(ins)
            rawImage.Dispose()
        End If

        Dim fName As String = InputBox("Enter File Name (no .txt)", "Export Base64 Image")

        Dim fPath As String = "C:\Seldato\Graphic\Poolhall\TextVersion\"

        ' An empty name, which includes pressing Cancel, stops the export before any file is
        ' created.
        If fName = "" Then
            RC = CShort(MsgBox("Name invalid.", MsgBoxStyle.OkOnly, GameName))
            Exit Sub
        End If

        Dim sw As IO.StreamWriter = System.IO.File.CreateText(fPath & fName & ".txt")
        sw.WriteLine(imageData)
        sw.Close()

        RC = CShort(MsgBox(fName & ".txt created in " & fPath, MsgBoxStyle.OkOnly, GameName))

    End Sub

End Class
