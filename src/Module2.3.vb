' Prints one page of a 64-entrant double-elimination chart, using the layout that MODcutAt selects
' (2, 3 or 4). Each layout has a winners column of paired boxes, a losers side that steps right
' from it, and a second side that steps left. Each box stands for a slot index into Pool.PlayRoot,
' and its top-left corner is written to the shared PosXY array (column 1 is x, column 2 is y).
' Later columns read those stored corners to set their own start height and to draw connecting
' lines, so the columns must be laid out in the order shown. Module fields BRwidth, BRHeight,
' PAlign, Bcramp, rectRoot and strFormat carry box sizes and scratch geometry between steps. A
' common tail then outlines highlighted boxes and adds match times, the logo and the event header,
' and the page reports no further pages.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module Module2

    ''' <summary>
    ''' PrintPage handler; all coordinates are absolute page units on e.Graphics, and x positions
    ''' are fixed per case rather than derived from the margins. A MODcutAt value other than 2, 3 or
    ''' 4 skips the chart, but the outline, logo and header code after the Select still runs.
    ''' </summary>
    Public Sub PD15_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' i is the running y of the column being drawn and o the slot index. u is the one-unit
        ' text drop inside single boxes, and YYY holds a column's top so the next column can
        ' offset from it. PAlignStart is the x of the winners column.
        Dim i, o, u, ROTinc, YYY, PAlignStart As Short
        Dim BOTinc As Short
        Dim CurFont As Font
        Dim SColor As String
        Dim StrAddr As String

        ' Stores the margin rectangle in the module-level rectDraw; nothing later in this routine
        ' reads it.
        rectDraw = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)

        ' Single-slot boxes use FontA7; the paired first-round boxes use FontA6 so two names fit
        ' in one 23-unit-tall box.
        CurFont = FontA7
        ' ROTinc = 33 is the y of the top winners pair, and every column's start height is derived
        ' from it directly or through PosXY.
        ROTinc = 33
        ' Clearing PosXY first means any slot the chosen case never places keeps x = 0 and y = 0,
        ' and the highlight loop after the Select still reads those entries.
        Array.Clear(PosXY, 0, PosXY.Length)
        Select Case MODcutAt
            Case 2   'Bracket 64/8 Loser one start from FighterArray 129 -- 192 then 225-t0--> select last fighter join / Right Bracket 193-->224, Losers winners last fighter
                ' Case 2 sizes: boxes 70 wide and 12 tall, rows 24 apart, and the winners column
                ' at x = 500, with the second side mirrored to its left.
                u = 1
                BRwidth = 70
                BRHeight = 12
                BOTinc = 24
                Bcramp = 0
                PAlignStart = 500
                ' Repeats the clear so that each case starts from an empty position table by
                ' itself.
                Array.Clear(PosXY, 0, PosXY.Length)
                'Winners bracket---------------------------------
                i = ROTinc
                PAlign = PAlignStart
                ' Thirty-two passes cover slots 129 to 192 in pairs. Each pair shares one box, the
                ' odd slot recorded at the top and the even slot 12 lower: the first pair sits at
                ' y = 33 and 45, the last at 33 + 24 × 31 = 777 and 789.
                For o = 129 To 191 Step 2
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    PosXY(o + 1, 1) = PAlign
                    PosXY(o + 1, 2) = i + BRHeight

                    ' The pair frame is BOTinc - 1 = 23 tall, one unit short of the 24 row step,
                    ' which leaves a gap between neighbouring pairs.
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BOTinc - 1)

                    ' The fill is inset one unit inside the orange frame on every side (width 70 -
                    ' 2, height 23 - 2) so the frame stays visible.
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BOTinc - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)

                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, FontA6, Brushes.Black, PAlign + 1, i - 1)
                    ' The second name is drawn 14 below the first, while PosXY records the even
                    ' slot 12 lower; the text offsets and the stored slot positions are set
                    ' independently.
                    e.Graphics.DrawString(Pool.PlayRoot(o + 1).Text, FontA6, Brushes.Black, PAlign + 1, i + 14 - 1)
                    ' Both calls pass the slot and its text origin plus the fixed arguments 2 and
                    ' 2 * 64 + 1, which evaluates to 129, the first winners slot.
                    AddSequence(e, o, PAlign + 1, i, 2, 2 * 64 + 1)
                    AddSequence(e, o + 1, PAlign + 1, i + 14, 2, 2 * 64 + 1)
                    i = i + BOTinc
                Next o
                ' Centres each 12-tall box of the next column on a 24-unit pair row: 33 + (24 -
                ' 12) / 2 - 1 = 38, so box 193 spans 38 to 50 inside the pair frame's 33 to 56.
                ' The / operator yields a Double, which CShort turns back into a Short.
                i = CShort(ROTinc + (BOTinc - BRHeight) / 2 - 1)
                YYY = i
                PAlign = PAlign + BRwidth
                ' Slots 193 to 224, one per pair, sit one column right at x = 570, 24 apart, so
                ' slot 193 + k lines up with pair 129 + 2k.
                For o = 193 To 224
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o
                'Losers bracket---------------------------------
                i = YYY + BRHeight
                ' The losers side starts one box height below the second column's first box (38 +
                ' 12 = 50), and YYY keeps that value for the next losers column.
                YYY = i
                PAlign = PAlign + BRwidth
                ' Sixteen losers slots 225 to 240 sit at x = 640 and step 48 (two rows), so y runs
                ' 50, 98 and so on up to 770.
                For o = 225 To 240
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)

                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)

                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                ' The next losers column starts 24 lower (74) at x = 710. Its slot range comes
                ' from MODLanding1 and MODLanding2, which this routine does not assign.
                i = YYY + (BRHeight * 2)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = MODLanding1 To MODLanding2
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                ' Each connector is a vertical line at the right edge of slot o's column, from the
                ' top of slot o to the bottom of slot o + 1. It reads PosXY, so the slots from
                ' MODAfter1 to MODAfter2 must already be placed.
                For o = MODAfter1 To MODAfter2 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' This column anchors on slot 226's stored y (98) rather than on YYY. It sits at x
                ' = 780 with slots 241 to 248 every 96: 98, 194 and so on up to 770.
                i = PosXY(226, 2)
                PAlign = PAlign + BRwidth
                For o = 241 To 248
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o

                ' Unlike the other connectors, this one takes its end x from slot o + 1, so the
                ' line stays vertical only when both slots of a pair share a column.
                For o = MODLanding1 To MODLanding2 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o + 1, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                For o = 241 To 248 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Anchored on slot 227 (y = 146). With Bcramp 0 the x advance is a full 70, to
                ' 850, and slots 249 to 252 land at 146, 338, 530 and 722.
                i = PosXY(227, 2)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 249 To 252
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 8)
                Next o

                For o = 249 To 252 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 253 and 254 anchor on slot 229 (y = 242) at x = 920, 384 apart, so they
                ' sit at 242 and 626.
                i = PosXY(229, 2)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 253 To 254
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    ' Slots 253 to 255 draw their text at i, without the u drop used by the other
                    ' single boxes in this case.
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i)
                    i = i + BOTinc * 16
                Next o
                For o = 253 To 254 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' The final slot 255 anchors on slot 233 (y = 434) at x = 990.
                i = PosXY(233, 2)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 255 To 255
                    ' Draws the joining line along the left edge of slot 255, from the bottom of
                    ' slot 253 (242 + 12 = 254) to the top of slot 254 (626). Slot 255 at y = 434
                    ' falls between them.
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PAlign, PosXY(253, 2) + BRHeight, PAlign, PosXY(254, 2))
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i)
                Next o

                'Right bracket --------------------------------------
                i = CShort(ROTinc + (BOTinc - BRHeight) / 2 - 1)
                YYY = i
                ' The second side mirrors outward: the same start y of 38 as slot 193, at x = 500
                ' - 70 = 430, one box width left of the winners column.
                PAlign = PAlignStart - BRwidth
                For o = 385 To 416
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o

                PAlign = PAlign - BRwidth
                ' Slots 417 to 448 start from slot 225's stored y (50) at x = 360, still 24 apart,
                ' so they run 12 below the 385 to 416 column.
                i = PosXY(225, 2)

                For o = 417 To 448
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    ' Odd slots get the full 70-unit box and even slots a box 3 narrower (67); the
                    ' fill follows the same choice minus 2. IIf returns Object, which Option
                    ' Strict Off converts to the numeric argument.
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o

                ' Anchored on slot 386 (y = 62) at x = 290; slots 449 to 464 step 48.
                i = PosXY(386, 2)
                PAlign = PAlign - BRwidth
                For o = 449 To 464
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                For o = 449 To 464 Step 2
                    ' On this side the connector runs from the top-left of slot o to the
                    ' bottom-left of slot o + 1, so pairs are joined along the boxes' left edges,
                    ' mirroring the right-edge lines of the losers side.
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                ' The extra column is added only when Tour.TDefinition(7) is 1; the same flag adds
                ' "Extended " to the printed title.
                If Tour.TDefinition(7) = 1 Then
                    ' The extra column starts from slot 387's y (86) at x = 220, 48 apart.
                    i = PosXY(387, 2)
                    YYY = i
                    PAlign = PAlign - BRwidth
                    For o = MODLast1 To MODLast2
                        PosXY(o, 1) = PAlign
                        PosXY(o, 2) = i
                        e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                        i = i + (BOTinc * 2)
                    Next o
                    For o = MODLast1 To MODLast2 Step 2
                        e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                    Next o
                End If

                If Tour.TupResults Then
                    ' With TupResults set, the block shows the hall name and three location lines
                    ' cut from 40-character fields of Tour.TgamingStamp at positions 13, 53 and
                    ' 93. Mid returns an empty string when the start lies past the end, so a short
                    ' stamp yields blank lines.
                    StrAddr = "By: " & Trim(MyHall.Hall) & vbCrLf & "Event Location:" & vbCrLf & Trim(Mid(Tour.TgamingStamp, 13, 40)) & vbCrLf & Trim(Mid(Tour.TgamingStamp, 53, 40)) & vbCrLf & Trim(Mid(Tour.TgamingStamp, 93, 40))
                Else
                    ' Otherwise the block is the hall's address, phone and email from MyHall, each
                    ' field trimmed.
                    StrAddr = Trim(MyHall.Hall) & vbCrLf & Trim(MyHall.HStreet) & vbCrLf & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & "Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & Trim(MyHall.Hemail)
                End If
                strFormat.Alignment = StringAlignment.Center
                ' The text block is centred in a 300 by 80 area flush with the top-right margin
                ' corner.
                rectRoot = New RectangleF(e.MarginBounds.Right - 300, e.MarginBounds.Top, 300, 80)
                e.Graphics.DrawString(StrAddr, FontA8, Brushes.Black, rectRoot, strFormat)
                When_BotLeft(e)
                Power_BotRight(e)
                ' With the flag set the title reads "BRACKET 64 / 8L Extended ", then ModName in
                ' upper case, then " Elimination".
                PrintFormat("BRACKET 64 / 8L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") & UCase(ModName) & " Elimination", e, False, False)

            Case 3  'Bracket 64/4 Loser one start from FighterArray 129 -- 192 then 225-t0--> select last fighter join / Right Bracket 193-->224, Losers winners last fighter
                ' Case 3 follows case 2's column pattern with 65-wide boxes and the winners column
                ' at x = 550. Its losers side places the 241 to 248 column before the MODLanding
                ' one. Its second side adds two more columns, 465 to 480 and 481 to 488, before
                ' the optional one.
                u = 1
                BRwidth = 65
                BRHeight = 12
                BOTinc = 24
                Bcramp = 0
                PAlignStart = 550
                Array.Clear(PosXY, 0, PosXY.Length)
                'Winners bracket---------------------------------
                i = ROTinc
                PAlign = PAlignStart
                For o = 129 To 191 Step 2
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    PosXY(o + 1, 1) = PAlign
                    PosXY(o + 1, 2) = i + BRHeight
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BOTinc - 1)

                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BOTinc - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)

                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, FontA6, Brushes.Black, PAlign + 1, i - 1)
                    e.Graphics.DrawString(Pool.PlayRoot(o + 1).Text, FontA6, Brushes.Black, PAlign + 1, i + 14 - 1)
                    AddSequence(e, o, PAlign + 1, i, 2, 2 * 64 + 1)
                    AddSequence(e, o + 1, PAlign + 1, i + 14, 2, 2 * 64 + 1)
                    i = i + BOTinc
                Next o

                ' Same centring as case 2, giving a start y of 38 for the 193 to 224 column at x =
                ' 615.
                i = CShort(ROTinc + (BOTinc - BRHeight) / 2 - 1)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = 193 To 224
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o


                'Losers bracket---------------------------------
                i = YYY + BRHeight
                YYY = i
                PAlign = PAlign + BRwidth
                ' Losers slots 225 to 240 sit at x = 680, from y = 50, step 48.
                For o = 225 To 240
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)

                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)

                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                ' Case 3 joins the 225 to 240 pairs directly, along their right edge at x = 745.
                For o = 225 To 240 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o


                ' Slots 241 to 248 start 24 lower, at 74, with x = 745 and a step of 96.
                i = YYY + (BRHeight * 2)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = 241 To 248
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o

                For o = 241 To 248 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' The MODLanding column starts 48 lower (122) at x = 810 and steps 96.
                i = YYY + (BRHeight * 4)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = MODLanding1 To MODLanding2
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o

                For o = MODAfter1 To MODAfter2 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 249 to 252 start at 122 + 48 = 170, x = 875, every 192.
                i = YYY + (BOTinc * 2)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 249 To 252
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 8)
                Next o

                For o = 249 To 252 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 253 and 254 sit at 170 + 96 = 266 and at 650, x = 940.
                i = YYY + (BOTinc * 4)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 253 To 254
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc * 16
                Next o

                For o = MODLanding1 To MODLanding2 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o + 1, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slot 255 sits at 266 + 96 = 362, x = 1005. The line drawn just before it spans
                ' from 278 (bottom of 253) to 650 (top of 254).
                i = YYY + (BOTinc * 4)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 255 To 255
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PAlign, PosXY(253, 2) + BRHeight, PAlign, PosXY(254, 2))
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                Next o

                'Right bracket --------------------------------------
                i = PosXY(193, 2)
                ' The second side reuses slot 193's stored y (38) instead of recomputing it, so
                ' the 193 column must be placed first; x = 550 - 65 = 485.
                PAlign = PAlignStart - BRwidth
                For o = 385 To 416
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o

                PAlign = PAlign - BRwidth
                i = PosXY(225, 2)

                For o = 417 To 448
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o

                i = PosXY(386, 2)
                PAlign = PAlign - BRwidth
                For o = 449 To 464
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                For o = 449 To 464 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                i = PosXY(387, 2)
                YYY = i
                PAlign = PAlign - BRwidth
                ' Column 465 to 480 anchors on slot 387 (86) at x = 290, step 48, with the same
                ' odd/even width split as 417 to 448.
                For o = 465 To 480
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                For o = 465 To 480 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 481 to 488 start at slot 450's y (62 + 48 = 110), x = 225, step 96.
                i = PosXY(450, 2)
                YYY = i
                PAlign = PAlign - BRwidth
                For o = 481 To 488
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o

                For o = 481 To 488 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                If Tour.TDefinition(7) = 1 Then
                    ' The extended column starts from slot 451's y (158) at x = 160 and steps 96.
                    i = PosXY(451, 2)
                    YYY = i
                    PAlign = PAlign - BRwidth
                    For o = MODLast1 To MODLast2
                        ' The last extra slot is pulled to slot 480's y (86 + 48 × 15 = 806)
                        ' instead of continuing the 96 step, so it lines up with the end of the
                        ' 465 to 480 column.
                        If o = MODLast2 Then i = PosXY(480, 2)
                        PosXY(o, 1) = PAlign
                        PosXY(o, 2) = i
                        e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                        i = i + (BOTinc * 4)
                    Next o
                    For o = MODLast1 To MODLast2 Step 2
                        e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                    Next o
                End If

                If Tour.TupResults Then
                    StrAddr = "By: " & Trim(MyHall.Hall) & vbCrLf & "Event Location:" & vbCrLf & Trim(Mid(Tour.TgamingStamp, 13, 40)) & vbCrLf & Trim(Mid(Tour.TgamingStamp, 53, 40)) & vbCrLf & Trim(Mid(Tour.TgamingStamp, 93, 40))
                Else
                    StrAddr = Trim(MyHall.Hall) & vbCrLf & Trim(MyHall.HStreet) & vbCrLf & Trim(MyHall.HCity) & ", " & Trim(MyHall.HState) & vbCrLf & "Tel: " & Trim(MyHall.HAreaCode) & " " & Trim(MyHall.Hnumber) & vbCrLf & Trim(MyHall.Hemail)
                End If
                strFormat.Alignment = StringAlignment.Center
                ' Case 3's address area is 275 wide instead of 300.
                rectRoot = New RectangleF(e.MarginBounds.Right - 275, e.MarginBounds.Top, 275, 80)
                e.Graphics.DrawString(StrAddr, FontA8, Brushes.Black, rectRoot, strFormat)
                When_BotLeft(e)
                Power_BotRight(e)
                PrintFormat("BRACKET 64 / 4L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") & UCase(ModName) & " Elimination", e, False, False)

            Case 4    'Bracket 64/2 Loser one start from FighterArray 129 -- 193 then 225-t0--> select last fighter join / Right Terminator
                ' Case 4 narrows boxes to 60 and uses other header helpers in place of the address
                ' block. Its second side grows through slot 500 with 489 to 496 and 497 to 500
                ' columns, and only the MODLast column stays optional.
                u = 1
                BRwidth = 60
                BRHeight = 12
                BOTinc = 24
                Bcramp = 0
                PAlignStart = 550
                Array.Clear(PosXY, 0, PosXY.Length)
                'Winners bracket---------------------------------
                i = ROTinc
                PAlign = PAlignStart
                For o = 129 To 191 Step 2
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    PosXY(o + 1, 1) = PAlign
                    PosXY(o + 1, 2) = i + BRHeight
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BOTinc - 1)

                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BOTinc - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)

                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, FontA6, Brushes.Black, PAlign + 1, i - 1)
                    e.Graphics.DrawString(Pool.PlayRoot(o + 1).Text, FontA6, Brushes.Black, PAlign + 1, i + 14 - 1)
                    AddSequence(e, o, PAlign + 1, i, 2, 2 * 64 + 1)
                    AddSequence(e, o + 1, PAlign + 1, i + 14, 2, 2 * 64 + 1)
                    i = i + BOTinc
                Next o


                i = CShort(ROTinc + (BOTinc - BRHeight) / 2 - 1)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = 193 To 224
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o


                'Losers bracket---------------------------------
                i = YYY + BRHeight
                YYY = i
                PAlign = PAlign + BRwidth
                For o = 225 To 240
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                For o = 225 To 240 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o


                i = YYY + (BRHeight * 2)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = 241 To 248
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o

                For o = 241 To 248 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 249 to 252 start 48 below the 241 column (74 + 48 = 122) at x = 790, every
                ' 192: 122, 314, 506 and 698.
                i = YYY + (BOTinc * 2)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 249 To 252
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 8)
                Next o

                For o = 249 To 252 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' The MODLanding column starts at 122 + 96 = 218, x = 850, step 192.
                i = YYY + (BRHeight * 8)
                YYY = i
                PAlign = PAlign + BRwidth
                For o = MODLanding1 To MODLanding2
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 8)
                Next o

                For o = MODAfter1 To MODAfter2 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 253 and 254 sit at 218 + 96 = 314 and at 698, x = 910.
                i = YYY + (BOTinc * 4)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 253 To 254
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc * 16
                Next o

                For o = MODLanding1 To MODLanding2 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1) + BRwidth, PosXY(o, 2), PosXY(o + 1, 1) + BRwidth, PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slot 255 sits at 314 + 96 = 410, x = 970, between the 326 to 698 line drawn on
                ' the next line.
                i = YYY + (BOTinc * 4)
                YYY = i
                PAlign = PAlign + BRwidth - Bcramp
                For o = 255 To 255
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PAlign, PosXY(253, 2) + BRHeight, PAlign, PosXY(254, 2))
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                Next o

                'Right bracket --------------------------------------
                i = PosXY(193, 2)
                ' The second side starts at x = 550 - 60 = 490 from slot 193's stored y of 38; the
                ' following columns step left 60 each.
                PAlign = PAlignStart - BRwidth
                For o = 385 To 416
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o

                PAlign = PAlign - BRwidth
                i = PosXY(225, 2)

                For o = 417 To 448
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + BOTinc
                Next o


                i = PosXY(386, 2)
                PAlign = PAlign - BRwidth
                For o = 449 To 464
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                For o = 449 To 464 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                i = PosXY(387, 2)
                YYY = i
                PAlign = PAlign - BRwidth
                For o = 465 To 480
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, IIf(o Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 2)
                Next o

                For o = 465 To 480 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                i = PosXY(450, 2)
                YYY = i
                PAlign = PAlign - BRwidth
                For o = 481 To 488
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o

                For o = 481 To 488 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o


                ' Slots 489 to 496 sit at x = 190, starting from slot 451's y (158), step 96.
                PAlign = PAlign - BRwidth
                i = PosXY(451, 2)
                For o = 489 To 496
                    ' Slot 496 moves to slot 480's y (806) instead of the 158 + 96 × 7 = 830 the
                    ' step would give, keeping it level with the end of the 465 to 480 column.
                    If o = 496 Then i = PosXY(480, 2)
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 4)
                Next o


                For o = 489 To 496 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                ' Slots 497 to 500 start from slot 482's y (206) at x = 130, every 192: 206, 398,
                ' 590 and 782.
                i = PosXY(482, 2)
                YYY = i
                PAlign = PAlign - BRwidth
                For o = 497 To 500
                    PosXY(o, 1) = PAlign
                    PosXY(o, 2) = i
                    e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                    i = i + (BOTinc * 8)
                Next o

                For o = 497 To 500 Step 2
                    e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                Next o

                If Tour.TDefinition(7) = 1 Then
                    ' The extended column starts from slot 483's y (302) at x = 70, step 192, with
                    ' its last slot pinned to slot 496's 806.
                    i = PosXY(483, 2)
                    YYY = i
                    PAlign = PAlign - BRwidth
                    For o = MODLast1 To MODLast2
                        If o = MODLast2 Then i = PosXY(496, 2)
                        PosXY(o, 1) = PAlign
                        PosXY(o, 2) = i
                        e.Graphics.DrawRectangle(System.Drawing.Pens.DarkOrange, PAlign, i, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, i + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(o).Text, CurFont, Brushes.Black, PAlign + 1, i + u)
                        i = i + (BOTinc * 8)
                    Next o
                    For o = MODLast1 To MODLast2 Step 2
                        e.Graphics.DrawLine(System.Drawing.Pens.DarkOrange, PosXY(o, 1), PosXY(o, 2), PosXY(o + 1, 1), PosXY(o + 1, 2) + BRHeight)
                    Next o
                End If

                ' Case 4 prints hall and time information through these helpers instead of the
                ' address block drawn in cases 2 and 3.
                Hall_BelowTR(e)
                When_TopRight(e)
                Power_BotRight(e)
                PrintFormat("BRACKET 64 / 2L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") & UCase(ModName) & " Elimination", e, False, False)
        End Select
        RankBreak(e) 'Numbers  at right end of the box


        ' Outlines in black each slot from 225 to 511 whose control back colour equals
        ' SchemeCol(2) or SchemeCol(3). It uses the stored position with the last case's BRwidth
        ' and BRHeight; slots the chosen case never placed still hold 0,0 from the clear.
        For o = 225 To 511
            If Pool.PlayRoot(o).BackColor = SchemeCol(2) Or Pool.PlayRoot(o).BackColor = SchemeCol(3) Then e.Graphics.DrawRectangle(System.Drawing.Pens.Black, PosXY(o, 1), PosXY(o, 2), BRwidth, BRHeight)
        Next o

        MatchTime(e, False)

        ' Maps TGameType to the game name: 1 is 9 Ball, 2 is 10 Ball, 3 is 8 Ball, 4 uses the free
        ' text in TGameSType, and any other value prints Not Set.
        If Tour.TGameType = 1 Then
            SColor = "9 Ball"
        ElseIf Tour.TGameType = 3 Then
            SColor = "8 Ball"
        ElseIf Tour.TGameType = 2 Then
            SColor = "10 Ball"
        ElseIf Tour.TGameType = 4 Then
            SColor = Trim(Tour.TGameSType)
        Else
            SColor = "Not Set"
        End If

        rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 15, 175, 45)
        strFormat.Alignment = StringAlignment.Center
        ' The logo is scaled into a 175 by 45 area at the top-left margin corner.
        e.Graphics.DrawImage(Pool.imaLogo.BackgroundImage, rectRoot)

        If Pool.TourON() Or Pool.TourSim() Then
            strFormat.Alignment = StringAlignment.Near
            rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 65, 350, 100)
            e.Graphics.DrawString(Trim(Tour.Tname), FontVER10B, Brushes.Black, rectRoot, strFormat)
            strFormat.Alignment = StringAlignment.Near
            rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 85, 250, 100)
            e.Graphics.DrawString(SColor & " Tournament", FontVER10B, Brushes.Black, rectRoot, strFormat)

            rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 105, 250, 100)
            ' The date text from MakeDate is followed by a space and the draw time.
            e.Graphics.DrawString(MakeDate(Tour.EventDate, True, False, False) & " " & Tour.TDrawTime, FontVER10B, Brushes.Black, rectRoot, strFormat)

        End If

        ' Only one page is produced for this chart.
        e.HasMorePages = False

    End Sub


End Module
