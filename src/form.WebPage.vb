' Turns the bracket laid out on the Pool form into sectioned comma-separated text, then paints a
' preview from text of that shape. On the first paint of the canvas, CreateRRCSV (when
' Tour.Tsingle is 5) or CreateCSV reads the positions of visible Pool controls. It writes the rows
' to bracket.txt under GamePath and HTMLPath and puts the same text on the clipboard. The paint
' handler passes the clipboard text to frmUpload.MakeTour, then reads frmUpload.UpCVS line by line
' and draws each row by the section header above it. The scroll bar moves the canvas, whose height
' and the bar's maximum come from the SETTINGS row.
Option Explicit On
Option Infer On

Imports System.IO

Public Class frmWeb
    ''' <summary>
    ''' Canvas width, taken from Lwidth when the form is built; it goes into the SETTINGS row and
    ''' sets how far the WINNER column stretches.
    ''' </summary>
    Dim WebWidth As Short = CShort(Lwidth)
    ''' <summary>
    ''' Set after the first paint, so the export and MakeTour run once per form instance while
    ''' drawing repeats on every paint.
    ''' </summary>
    Dim DoOnce As Boolean = False

    Dim RootFont As Font = FontA7
    Dim RankFont As Font = FontA8
    Private TimeFont As Font = FontA7
    Private HeadFont As Font = FontA10B

    Private rectDraw As RectangleF
    ''' <summary>
    ''' Reused by the paint handler for each fill or centred text rectangle.
    ''' </summary>
    Private rectRoot As RectangleF
    Private strFormat As New StringFormat

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Scrolling down moves the canvas up by the bar value; the bar's maximum is the canvas
        ' height set from SETTINGS.
        PHPcanvass.Top = -(VScrollBar1.Value)
    End Sub

    ''' <summary>
    ''' Collects visible Pool controls into 1-based row arrays, one per section, so row 0 of each
    ''' array stays unused and hidden controls leave no row. The sections are written in a fixed
    ''' order: SETTINGS, TOPPOS, TOPDOL, LINES, ROOTS, FLOW, SCHED. Each one starts with a CSVX
    ''' header row that the paint handler uses to switch drawing mode. Every top except the column
    ''' labels is pushed down by TP (80) to leave room for the title and labels.
    ''' </summary>
    Private Sub CreateCSV()
        Dim GR As Graphics = PHPcanvass.CreateGraphics()
        Dim i, CN As Short
        Dim LH As Integer = 0 'HighLevel
        Dim OST As Short = 0 '1st Time left postion
        Dim RWW As Short = -10 'Root width
        Dim RNW As SizeF = Nothing  'use for centring text
        Dim CSV As String = ""
        Dim TP As Short = 80

        Dim RW As String = ""  'Raw CVS

        Dim RC As Short = 0
        ' Column label rows hold control index, left, fixed top 40, width and height + 5; CP2
        ' repeats them with top 60 for the TOPDOL band.
        Dim CP(21, 5) As String 'Check Pos
        Dim P2 As Short = 0
        Dim CP2(21, 5) As String


        'TOP sriutve TOP POS
        For i = 1 To 21
            If Pool.lblPos(i).Visible Then
                RC += 1
                CP(RC, 1) = Trim(Str(i))
                CP(RC, 2) = Trim(Str(Pool.lblPos(i).Left))
                CP(RC, 3) = 40

                If Pool.lblPos(i).Text = "WINNER" Then
                    ' The WINNER column stretches to the right edge of the canvas: with WebWidth
                    ' 1280 and Left 1100 the width is 180.
                    CP(RC, 4) = CStr(WebWidth - Pool.lblPos(i).Left)
                Else
                    CP(RC, 4) = Trim(Pool.lblPos(i).Width)
                End If
                CP(RC, 5) = Trim(Pool.lblPos(i).Height + 5)


                P2 += 1
                CP2(P2, 1) = Trim(Str(i))
                CP2(P2, 2) = Trim(Str(Pool.lblPos(i).Left))
                CP2(P2, 3) = 60
                If Pool.lblPos(i).Text = "WINNER" Then
                    CP2(P2, 4) = CStr(WebWidth - Pool.lblPos(i).Left)
                Else
                    CP2(P2, 4) = Trim(Pool.lblPos(i).Width)
                End If
                CP2(P2, 5) = Trim(Pool.lblPos(i).Height + 5)
            End If
        Next i


        'ROOOTS
        Dim BC As Short = 0
        ' Root rows hold control index, left, top + TP, width and height.
        Dim RT(512, 7) As String
        For i = 1 To 512
            If Pool.PlayRoot(i).Visible Then
                BC += 1
                RT(BC, 1) = Trim(Str(i))
                RT(BC, 2) = Trim(Str(Pool.PlayRoot(i).Left))
                ' OST keeps the left edge of the first shown root. Short schedule labels are
                ' placed there.
                If OST = 0 Then OST = CShort(RT(BC, 2))


                RT(BC, 3) = Trim(Str(Pool.PlayRoot(i).Top + TP))
                RT(BC, 4) = Trim(CStr(Pool.PlayRoot(i).Width))
                RT(BC, 5) = Trim(CStr(Pool.PlayRoot(i).Height))


                ' -10 marks RWW as not yet measured. It is measured once, from the first shown
                ' root: (root height - text height) / 2. A height of 20 with text 12 high gives 4.
                ' With no shown root, -10 is exported.
                If RWW = -10 Then
                    RNW = GR.MeasureString("Nickname", RootFont)
                    RWW = CShort((CDbl(RT(BC, 5)) - RNW.Height) / 2)
                End If

                ' LH tracks the page bottom: a root whose top lies below the current LH raises it
                ' to that root's bottom + 10. Tops 100 then 105, each 20 high, give LH 130 after
                ' the first root and leave it there, since 105 is not above 130. The SETTINGS
                ' height adds 40 more.
                If CDbl(RT(BC, 3)) > LH Then LH = CInt(RT(BC, 3)) + CInt(RT(BC, 5)) + 10


            End If
        Next

        ' Left Right Linezz
        Dim LN(388, 4) As Short
        Dim LC As Short = 0
        ' BR and BL bars become line segments, BR rows first. A side of 3 pixels or less counts as
        ' zero, so a bar 2 wide and 60 high at left 100, top 20 yields 100,100,100,160 after the
        ' TP shift of 80: a vertical line.
        For i = 1 To 258
            If Pool.BR(i).Visible Then
                LC += 1
                LN(LC, 1) = CShort(Pool.BR(i).Left)
                LN(LC, 2) = CShort(Pool.BR(i).Top + TP)
                LN(LC, 3) = CShort(Pool.BR(i).Left + CInt(IIf(Pool.BR(i).Width > 3, Pool.BR(i).Width, 0)))
                LN(LC, 4) = CShort(Pool.BR(i).Top + TP + CInt(IIf(Pool.BR(i).Height > 3, Pool.BR(i).Height, 0)))

            End If
        Next i
        For i = 1 To 258
            If Pool.BL(i).Visible Then
                LC += 1
                LN(LC, 1) = CShort(Pool.BL(i).Left)
                LN(LC, 2) = CShort(Pool.BL(i).Top + TP)
                LN(LC, 3) = CShort(Pool.BL(i).Left + CInt(IIf(Pool.BL(i).Width > 3, Pool.BL(i).Width, 0)))
                LN(LC, 4) = CShort(Pool.BL(i).Top + TP + CInt(IIf(Pool.BL(i).Height > 3, Pool.BL(i).Height, 0)))

            End If
        Next i

        'middle FLW

        Dim FC As Short = 0
        Dim FL(508, 3) As String
        ' Only NewRank 129 to 508 are exported, as index, left, top + TP; when Tour.Tsingle is 4
        ' the top drops 3 more.
        For i = 129 To 508
            If Pool.NewRank(i).Visible Then
                FC += 1
                FL(FC, 1) = Trim(Str(i))
                FL(FC, 2) = CStr(Pool.NewRank(i).Left)
                FL(FC, 3) = CStr(Pool.NewRank(i).Top + TP + IIf(Tour.Tsingle = 4, 3, 0))
            End If
        Next i
        'SCHEDULE DATE/TIME
        Dim SC As Short = 0
        Dim SD(508, 5) As String
        ' Only odd PlayTime indices are read. Labels under 21 pixels high move to the left edge of
        ' the first root (OST) and one pixel lower; taller ones keep their own left and top + TP.
        For i = 1 To 507 Step 2
            If Pool.PlayTime(i).Visible Then
                SC += 1
                SD(SC, 1) = Trim(Str(i))
                If Pool.PlayTime(i).Height < 21 Then
                    SD(SC, 2) = CStr(OST)
                    SD(SC, 3) = CStr(Pool.PlayTime(i).Top + TP + 1)
                Else
                    SD(SC, 2) = CStr(Pool.PlayTime(i).Left)
                    SD(SC, 3) = CStr(Pool.PlayTime(i).Top + TP)
                End If
            End If
        Next i


        '* * WRITE OUT THE FILE * *
        Dim filename As StreamWriter = New StreamWriter(GamePath & HTMLPath & "bracket.txt")

        CSV = "CSVX,SETTINGS,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        ' SETTINGS data row: title from Pool.labMC with line breaks removed, canvas width, page
        ' height LH + 40, and the vertical text offset RWW.
        CSV = Pool.labMC.Text.Replace(vbNewLine, "") & "," & CStr(WebWidth) & "," & CStr(LH + 40) & "," & CStr(RWW) & ",,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine


        CSV = "CSVX,TOPPOS,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To RC

            CSV = CP(CN, 1) & "," & CP(CN, 2) & "," & CP(CN, 3) & "," & CP(CN, 4) & "," & CP(CN, 5) & ","
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next

        CSV = "CSVX,TOPDOL,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To P2

            CSV = CP2(CN, 1) & "," & CP2(CN, 2) & "," & CP2(CN, 3) & "," & CP2(CN, 4) & "," & CP2(CN, 5) & ","
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next


        CSV = "CSVX,LINES,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To LC
            CSV = CStr(LN(CN, 1)) & "," & CStr(LN(CN, 2)) & "," & CStr(LN(CN, 3)) & "," & CStr(LN(CN, 4)) & ",,"
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next

        CSV = "CSVX,ROOTS,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To BC
            CSV = RT(CN, 1) & "," & RT(CN, 2) & "," & RT(CN, 3) & "," & RT(CN, 4) & "," & RT(CN, 5) & "," & RT(CN, 6) & ","
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next
        CSV = "CSVX,FLOW,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To FC

            CSV = FL(CN, 1) & "," & FL(CN, 2) & "," & FL(CN, 3) & ",,,"
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next
        CSV = "CSVX,SCHED,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To SC

            CSV = SD(CN, 1) & "," & SD(CN, 2) & "," & SD(CN, 3) & ",,,"
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next

        filename.Close()
        Clipboard.Clear()
        ' The paint handler reads this clipboard text back and hands it to frmUpload.MakeTour, so
        ' the clipboard carries the export between the two steps.
        Clipboard.SetText(RW)


        GR.Dispose()
    End Sub

    Private Sub frmWeb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposes the form as it closes, releasing its controls.
        Dispose()
    End Sub

    Private Sub frmWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form horizontally on Lwidth and places it a third of the way down Lheight,
        ' never above the top edge.
        Me.Left = CInt((Lwidth - Me.Width) / 2)
        Me.Top = CInt((Lheight - Me.Height) / 3)
        If Me.Top < 0 Then Me.Top = 0
        Icon = Pool.Icon
        Text = MeText() & " / Robin's WEB OUTPUT"
        labLWidth.Text = "CANVASS: " & CStr(Lwidth)
    End Sub

    ''' <summary>
    ''' Draws the preview from frmUpload.UpCVS on every paint. Each row is split on commas. A row
    ''' whose first field contains CSVX sets CMD to its second field, and the rows after it are
    ''' drawn by that case until the next header. Rows of length 0 or 1 are skipped, and rows before
    ''' any header match no case.
    ''' </summary>
    Private Sub PHPcanvass_Paint(sender As Object, e As PaintEventArgs) Handles PHPcanvass.Paint
        Dim PHPHT As Short
        On Error GoTo ErrHandler
        Dim CMD As String = ""

        Dim seg As Boolean = False

        ' The export and MakeTour run only on the first paint; Tsingle 5 selects the layout
        ' shifted right past Pool.panTable.
        If Not DoOnce Then


            If Tour.Tsingle = 5 Then
                CreateRRCSV()
            Else
                CreateCSV()
            End If
            frmUpload.MakeTour(Clipboard.GetText)
            DoOnce = True
        End If

        ' Index 0 stays Nothing. ROOTS rows pick a brush by the number in their sixth field, so
        ' that number must be 1 to 7, or the error handler ends drawing.
        Dim ColorB(7) As Brush
        ColorB(1) = New SolidBrush(Color.FromArgb(255, 0, 0, 0))
        ColorB(2) = New SolidBrush(Color.FromArgb(255, 160, 160, 160)) 'STD Table
        ColorB(3) = New SolidBrush(Color.FromArgb(255, 225, 225, 225)) 'STD roots
        ColorB(4) = New SolidBrush(Color.FromArgb(255, 255, 128, 0)) 'easy root BknRoot
        ColorB(5) = New SolidBrush(Color.FromArgb(255, 0, 192, 0)) 'easy rooot BknRoot
        ColorB(6) = New SolidBrush(Color.FromArgb(255, 230, 199, 55)) 'easy root BknRoot - Text Root
        ColorB(7) = New SolidBrush(Color.FromArgb(255, 106, 106, 106)) 'pool 2.9.4

        Dim LineP As Pen = New Pen(Color.FromArgb(255, 215, 215, 215)) 'linning
        Dim TableB = New SolidBrush(Color.FromArgb(255, 255, 255, 255)) 'Table BG
        Dim TextB = New SolidBrush(Color.FromArgb(255, 0, 0, 0)) 'Text B / W

        Dim SegP As Pen = New Pen(Color.FromArgb(192, 64, 0)) 'red segmentation line
        Dim MatchLP As Pen = New Pen(Color.FromArgb(50, 123, 26)) 'green match line

        Dim FG45 = New SolidBrush(Color.FromArgb(255, 38, 75, 22)) 'Flow guide bac
        ' strFormat is a shared field, so centring set here applies to every centred DrawString
        ' below.
        strFormat.Alignment = StringAlignment.Center


        Dim inString As New IO.StringReader(frmUpload.UpCVS)
        Dim data As String
        Dim vBase As Short 'default ios 1
        Dim tSplit() As String
        data = inString.ReadLine
        Do While data IsNot Nothing
            If Len(data) > 1 Then
                tSplit = Split(data, ",")

                ' InStr returns the match position, so any position above zero marks a header.
                If InStr(tSplit(0), "CSVX") Then
                    CMD = Trim(tSplit(1))
                Else

                    Select Case CMD
                        Case "SETTINGS"
                            ' Fields are title, width, height and vBase. The canvas takes the
                            ' width and height, the scroll range follows the height, and vBase
                            ' becomes the vertical offset for root names. The title is centred in
                            ' a band 1024 wide at the top.
                            Dim PHPWW As Short = CShort(tSplit(1))
                            PHPHT = CShort(tSplit(2))

                            vBase = CShort(tSplit(3))

                            PHPcanvass.Width = PHPWW
                            PHPcanvass.Height = PHPHT

                            VScrollBar1.Maximum = PHPHT
                            rectRoot = New RectangleF(1, 1, 1024, 30)
                            e.Graphics.DrawString(tSplit(0), HeadFont, TextB, rectRoot, strFormat)

                        Case "TOPPOS"
                            ' Fields 1 to 4 are left, top, width and height, and field 5 is the
                            ' label text, drawn white on black. A grey guide line runs from the
                            ' label's left down to PHPHT, which only SETTINGS sets, so SETTINGS
                            ' must come before this section.
                            rectRoot = New RectangleF(CSng(tSplit(1)), CSng(tSplit(2)), CSng(tSplit(3)), CSng(tSplit(4)))
                            e.Graphics.FillRectangle(TextB, rectRoot)
                            e.Graphics.DrawString(tSplit(5), RankFont, TableB, rectRoot, strFormat)
                            e.Graphics.DrawLine(LineP, CInt(tSplit(1)), CInt(tSplit(2)), CInt(tSplit(1)), PHPHT)
                        Case "TOPDOL"
                            ' Same fields as TOPPOS, filled with the dark green brush and with no
                            ' guide line.
                            rectRoot = New RectangleF(CSng(tSplit(1)), CSng(tSplit(2)), CSng(tSplit(3)), CSng(tSplit(4)))
                            e.Graphics.FillRectangle(FG45, rectRoot)
                            e.Graphics.DrawString(tSplit(5), RankFont, TableB, rectRoot, strFormat)
                        Case "LINES"
                            ' Pens alternate per row, starting with the green pen: rows 1, 3 and 5
                            ' are green, rows 2 and 4 red. Adding or dropping a row swaps the
                            ' colours of all later lines.
                            e.Graphics.DrawLine(IIf(seg, SegP, MatchLP), CInt(tSplit(0)), CInt(tSplit(1)), CInt(tSplit(2)), CInt(tSplit(3)))
                            seg = Not seg
                        Case "ROOTS"
                            ' Fields are index, left, top, width, height, brush index and name;
                            ' the name is drawn 1 pixel right of the left edge and vBase below the
                            ' top.
                            e.Graphics.FillRectangle(ColorB(CInt(tSplit(5))), New Rectangle(CInt(tSplit(1)), CInt(tSplit(2)), CInt(tSplit(3)), CInt(tSplit(4))))
                            e.Graphics.DrawString(tSplit(6), RootFont, TextB, CDbl(tSplit(1)) + 1, CDbl(tSplit(2)) + vBase)
                        Case "FLOW"
                            e.Graphics.DrawString(tSplit(5), RootFont, TextB, CSng(tSplit(1)), CSng(tSplit(2)))
                        Case "SCHED"
                            ' A * in the text becomes a line break, giving date/time labels on
                            ' several lines.
                            e.Graphics.DrawString(tSplit(5).Replace("*", vbNewLine), TimeFont, TextB, CSng(tSplit(1)), CSng(tSplit(2)))
                        Case "PLAYPIC"
                            ' Fields 0 and 1 are the 1-based start and length of a slice of the
                            ' Base64 text ImData64; fields 2 to 5 give the target rectangle. The
                            ' image and stream are released right after drawing.
                            Dim bytesimage As Byte() = System.Convert.FromBase64String(Mid(ImData64, CInt(tSplit(0)), CInt(tSplit(1))))
                            Dim oMemStream As New System.IO.MemoryStream(bytesimage, 0, bytesimage.Length)
                            rectRoot = New RectangleF(CSng(tSplit(2)), CSng(tSplit(3)), CSng(tSplit(4)), CSng(tSplit(5)))
                            Dim picImg As System.Drawing.Image = System.Drawing.Image.FromStream(oMemStream, True)
                            e.Graphics.DrawImage(picImg, rectRoot)
                            picImg.Dispose()
                            oMemStream.Dispose()

                    End Select
                End If
            End If
            data = inString.ReadLine
        Loop
        ' Brushes, pens and the reader are freed on both the normal path and the error path.
        DisposeAll(ColorB, LineP, TableB, TextB, SegP, MatchLP, FG45, inString)
        Exit Sub
ErrHandler:
        DisposeAll(ColorB, LineP, TableB, TextB, SegP, MatchLP, FG45, inString)
        ' Error 9 (a row with too few fields or a bad index) and error 13 (a non-numeric field)
        ' stop drawing silently, so the rows after it are not drawn. Any other error is reported,
        ' and drawing then stops.
        If Err.Number = 9 Or Err.Number = 13 Then Exit Sub
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Frees each brush in the array and each extra item, skipping Nothing entries. The error path
    ''' can therefore call it when the failure came before some objects were created.
    ''' </summary>
    Private Sub DisposeAll(ByVal brushes() As Brush, ByVal ParamArray items() As IDisposable)
        If brushes IsNot Nothing Then
            For Each b As Brush In brushes
                If b IsNot Nothing Then b.Dispose()
            Next
        End If
        For Each d As IDisposable In items
            If d IsNot Nothing Then d.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Builds the same sections as CreateCSV for the Tsingle 5 layout. Tops shift by 40 instead of
    ''' 80. Roots, lines and schedule labels shift right by K = 10 + twice the width of
    ''' Pool.panTable, so a table 200 wide gives K 410. FLOW lefts are not shifted, FLOW tops get no
    ''' extra offset, and schedule labels have no short-label rule.
    ''' </summary>
    Private Sub CreateRRCSV()
        Dim GR As Graphics = PHPcanvass.CreateGraphics()
        Dim i, CN As Short
        Dim LH As Integer = 0 'HighLevel
        Dim OST As Short = 0 '1st Time left postion
        Dim RWW As Short = -10 'Root width
        Dim RNW As SizeF = Nothing  'use for centring text
        Dim CSV As String = ""
        Dim TP As Short = 40
        Dim K As Short = CShort(10 + (Pool.panTable.Width * 2))

        Dim RW As String = ""  'Raw CVS

        Dim RC As Short = 0
        Dim CP(21, 5) As String 'Check Pos
        Dim P2 As Short = 0
        Dim CP2(21, 5) As String


        'TOP sriutve TOP POS
        For i = 1 To 21
            If Pool.lblPos(i).Visible Then
                RC += 1
                CP(RC, 1) = Trim(Str(i))
                CP(RC, 2) = Trim(Str(Pool.lblPos(i).Left))
                CP(RC, 3) = 40

                If Pool.lblPos(i).Text = "WINNER" Then
                    CP(RC, 4) = CStr(WebWidth - Pool.lblPos(i).Left)
                Else
                    CP(RC, 4) = Trim(Pool.lblPos(i).Width)
                End If
                CP(RC, 5) = Trim(Pool.lblPos(i).Height + 5)


                P2 += 1
                CP2(P2, 1) = Trim(Str(i))
                CP2(P2, 2) = Trim(Str(Pool.lblPos(i).Left))
                CP2(P2, 3) = 60
                If Pool.lblPos(i).Text = "WINNER" Then
                    CP2(P2, 4) = CStr(WebWidth - Pool.lblPos(i).Left)
                Else
                    CP2(P2, 4) = Trim(Pool.lblPos(i).Width)
                End If
                CP2(P2, 5) = Trim(Pool.lblPos(i).Height + 5)
            End If
        Next i


        'ROOOTS
        Dim BC As Short = 0
        Dim RT(512, 7) As String
        For i = 1 To 512
            If Pool.PlayRoot(i).Visible Then
                BC += 1
                RT(BC, 1) = Trim(Str(i))
                RT(BC, 2) = Trim(Str(Pool.PlayRoot(i).Left + K))
                If OST = 0 Then OST = CShort(RT(BC, 2))


                RT(BC, 3) = Trim(Str(Pool.PlayRoot(i).Top + TP))
                RT(BC, 4) = Trim(CStr(Pool.PlayRoot(i).Width))
                RT(BC, 5) = Trim(CStr(Pool.PlayRoot(i).Height))


                If RWW = -10 Then
                    RNW = GR.MeasureString("Nickname", RootFont)
                    RWW = CShort((CDbl(RT(BC, 5)) - RNW.Height) / 2)
                End If

                ' Same page-bottom rule as CreateCSV; with TP at 40, LH comes out 40 less than it
                ' would for the same roots there.
                If CDbl(RT(BC, 3)) > LH Then LH = CInt(RT(BC, 3)) + CInt(RT(BC, 5)) + 10


            End If
        Next

        ' Left Right Linezz
        Dim LN(388, 4) As Short
        Dim LC As Short = 0
        ' Only odd RRlblLine indices 1 to 63 are read. Each becomes a horizontal segment as wide
        ' as the label, at its shifted top.
        For i = 1 To 64 Step 2
            If Pool.RRlblLine(i).Visible Then
                LC += 1
                LN(LC, 1) = CShort(Pool.RRlblLine(i).Left + K)
                LN(LC, 2) = CShort(Pool.RRlblLine(i).Top + TP)
                LN(LC, 3) = CShort(Pool.RRlblLine(i).Left + Pool.RRlblLine(i).Width + K)
                LN(LC, 4) = CShort(Pool.RRlblLine(i).Top + TP)
            End If
        Next i



        'middle FLW

        Dim FC As Short = 0
        Dim FL(508, 3) As String
        For i = 129 To 508
            If Pool.NewRank(i).Visible Then
                FC += 1
                FL(FC, 1) = Trim(Str(i))
                FL(FC, 2) = CStr(Pool.NewRank(i).Left)
                FL(FC, 3) = CStr(Pool.NewRank(i).Top + TP)
            End If
        Next i
        'SCHEDULE DATE/TIME
        Dim SC As Short = 0
        Dim SD(508, 5) As String
        For i = 1 To 507 Step 2
            If Pool.PlayTime(i).Visible Then
                SC += 1
                SD(SC, 1) = Trim(Str(i))
                ' With K 410 and Left 50 the label is placed at 450.
                SD(SC, 2) = CStr(Pool.PlayTime(i).Left + K - 10)
                SD(SC, 3) = CStr(Pool.PlayTime(i).Top + TP)

            End If
        Next i


        '* * WRITE OUT THE FILE * *
        Dim filename As StreamWriter = New StreamWriter(GamePath & HTMLPath & "bracket.txt")

        CSV = "CSVX,SETTINGS,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        CSV = Pool.labMC.Text.Replace(vbNewLine, "") & "," & CStr(WebWidth) & "," & CStr(LH + 40) & "," & CStr(RWW) & ",,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine


        CSV = "CSVX,TOPPOS,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To RC

            CSV = CP(CN, 1) & "," & CP(CN, 2) & "," & CP(CN, 3) & "," & CP(CN, 4) & "," & CP(CN, 5) & ","
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next

        CSV = "CSVX,TOPDOL,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To P2

            CSV = CP2(CN, 1) & "," & CP2(CN, 2) & "," & CP2(CN, 3) & "," & CP2(CN, 4) & "," & CP2(CN, 5) & ","
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next


        CSV = "CSVX,LINES,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To LC
            CSV = CStr(LN(CN, 1)) & "," & CStr(LN(CN, 2)) & "," & CStr(LN(CN, 3)) & "," & CStr(LN(CN, 4)) & ",,"
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next

        CSV = "CSVX,ROOTS,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To BC
            CSV = RT(CN, 1) & "," & RT(CN, 2) & "," & RT(CN, 3) & "," & RT(CN, 4) & "," & RT(CN, 5) & "," & RT(CN, 6) & ","
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next
        CSV = "CSVX,FLOW,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To FC

            CSV = FL(CN, 1) & "," & FL(CN, 2) & "," & FL(CN, 3) & ",,,"
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next
        CSV = "CSVX,SCHED,,,,"
        filename.WriteLine(CSV)
        RW = RW & CSV & vbNewLine
        For CN = 1 To SC

            CSV = SD(CN, 1) & "," & SD(CN, 2) & "," & SD(CN, 3) & ",,,"
            filename.WriteLine(CSV)
            RW = RW & CSV & vbNewLine
        Next

        filename.Close()
        Clipboard.Clear()
        ' As in CreateCSV, this clipboard copy is what the paint handler passes to MakeTour.
        Clipboard.SetText(RW)


        GR.Dispose()
    End Sub
End Class
