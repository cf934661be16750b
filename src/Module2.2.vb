' Prints one page of a 128-entry elimination chart from a PrintPage handler. It first takes box
' sizes, row pitch and the starting X from the paper flags, then lays out columns of boxes in one
' of four arrangements chosen by MODcutAt. Each box's text comes from Pool.PlayRoot, and each
' slot's top-left corner is recorded in the shared PosXY table as it is placed. Later columns read
' their starting Y back from PosXY, and the connector lines join slots already in the table, so
' the blocks must run in the order written. The left half grows rightward from BoxAlign and the
' right half grows leftward from BoxAlign minus BRwidth, sharing the paired first column. Helper
' calls then add captions, ranking, winner outlines, match times, the logo and the event header,
' and the page is marked as the last.
Imports System.Drawing.Printing

Partial Module Module2

#Region "128 Brackets"

    ''' <summary>
    ''' Does all of its drawing in one call and sets HasMorePages to False, so the print job always
    ''' produces a single page. The layout values PosXY, PAlign, BRwidth, BRHeight, Bcramp and
    ''' rectRoot are module-level and are overwritten here, so code that reads them later sees the
    ''' values from this page's layout. Slot numbers index Pool.PlayRoot and PosXY alike, with
    ''' column 1 of PosXY holding X and column 2 holding Y.
    ''' </summary>
    Public Sub PD17_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '
        'A1)INIT
        Dim w As Short
        ' y is both the loop counter and the slot number, so Pool.PlayRoot(y) and PosXY(y, …)
        ' always refer to the same entry inside a block.
        Dim y As Short
        ' Mtop is the Y of the first row, so every block that restarts at the top derives its
        ' start from it.
        Dim Mtop As Short
        ' playY is the running top edge of the next box in the current column; each block sets its
        ' start, then adds a fixed multiple of Mbottom per box.
        Dim playY As Short
        ' Mbottom is the row pitch of the paired first column; each later column's pitch is this
        ' value times 1, 2, 4, 8, 16 or 32.
        Dim Mbottom As Short
        ' Mcarry keeps the starting Y of the column just placed so that the next column can be
        ' offset from it; several blocks read PosXY directly instead.
        Dim Mcarry As Short
        ' BoxAlign is the X of the paired first column; the left half starts there and moves
        ' right, and the right half starts one box width to its left.
        Dim BoxAlign As Short
        ' PrintFont is used only for the single-slot boxes; the paired first column always draws
        ' with FontA6, whatever the paper.
        Dim PrintFont As Font

        '
        'A2)RUN PRINT
        '
        rectDraw = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)

        ' Text in single boxes is drawn w units below the box's top edge, here one unit.
        w = 1
        ' Each case clears the table again before it places boxes. This clear also covers a
        ' MODcutAt value that matches no case, so the outline pass after the Select reads zeros
        ' instead of positions left from a previous page.
        Array.Clear(PosXY, 0, PosXY.Length)

        ' The four cases share the first three left columns (slots 1–224) and the first three
        ' right columns (257–416). They differ in where the MODLanding range falls among the left
        ' columns, in how many further right columns follow (none, two, four or six), and in the
        ' title suffix 16L, 8L, 4L or 2L.
        Select Case MODcutAt

            ' Case 1 places the MODLanding range directly after the 193–224 column. It then places
            ' 225–255 to its right, and on the right half only the 257, 321 and 385 columns plus
            ' the optional MODLast range.
            Case 1
                '		MARK Top Left - Bottom Right
                If Paper128Legal = True Then
                    ' Legal values give rows 21 apart with single boxes 11 high. The 64 paired
                    ' rows span 64 × 21 = 1344 units down from Mtop 5. Tabloid uses 25 and 13,
                    ' which is 1600 units from Mtop 15.
                    PrintFont = FontA6
                    Mtop = 5
                    BRwidth = 50
                    BRHeight = 11
                    Mbottom = 21
                    Bcramp = 10
                    BoxAlign = 430
                ElseIf Paper128Tabloid = True Then
                    PrintFont = FontTM7
                    Mtop = 15
                    BRwidth = 60
                    BRHeight = 13
                    Mbottom = 25
                    Bcramp = 10
                    BoxAlign = 580
                Else
                    ' If neither paper flag is set, only the font is chosen. Mtop, Mbottom and
                    ' BoxAlign stay at zero, and BRwidth, BRHeight and Bcramp keep whatever values
                    ' the module fields already held.
                    PrintFont = FontTM7
                End If

                ' The table is cleared before the first box so that every Y read back later in
                ' this case comes from this layout.
                Array.Clear(PosXY, 0, PosXY.Length)
                playY = Mtop
                PAlign = BoxAlign
                y = 1
                ' Sixty-four passes with y = 1, 3, …, 127. Each pass draws one box that holds two
                ' slots, y and y + 1, so slot 128 is placed on the last pass.
                Do While y <= 128
                    ' Both slots of the pair share the box's X. The second slot's Y is BRHeight
                    ' lower, so on legal paper the first pair records Y 5 for slot 1 and 16 for
                    ' slot 2.
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY
                    PosXY(y + 1, 1) = PAlign
                    PosXY(y + 1, 2) = playY + BRHeight

                    ' The pair box is Mbottom − 1 units tall (20 on legal). Successive boxes at Y
                    ' 5, 26, 47… therefore leave a one-unit gap between rows.
                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, Mbottom - 1)
                    ' The fill is inset one unit on every side (BRwidth − 2 by Mbottom − 3), so
                    ' the orange outline stays visible around it.
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, Mbottom - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    ' The tabloid box is taller, so the two names sit at playY − 1 and playY + 14.
                    ' On other paper they sit at playY − 2 and playY + 11.
                    If Paper128Tabloid = True Then
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 1)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 14)
                        ' AddSequence gets the slot number and an anchor one unit below where that
                        ' slot's name was drawn.
                        AddSequence(e, y, PAlign + 1, playY, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 15, 1, 1)
                    Else
                        ' The non-tabloid path also covers the case with no paper flag set, where
                        ' the positions come from the zero or leftover sizes described above.
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 2)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 11)
                        AddSequence(e, y, PAlign + 1, playY - 1, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 12, 1, 1)
                    End If
                    ' The pair's two slots are already recorded, so the cursor moves one whole row
                    ' and the counter skips to the next odd slot.
                    playY = playY + Mbottom
                    y = y + 2
                Loop

                '128 to 64
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                ' Here playY = Mtop + (Mbottom − BRHeight) / 2 − 1, which is 5 + 5 − 1 = 9 on
                ' legal and 15 + 6 − 1 = 20 on tabloid. Slot 129 (9 to 20) therefore sits about
                ' mid-height beside the first pair box (5 to 25). The division yields a Double
                ' that is stored in a Short, and it is exact for both paper sizes.
                Mcarry = playY
                ' Moving a full BRwidth makes the column touch the pair column with no overlap:
                ' 430 becomes 480 on legal.
                PAlign = PAlign + BRwidth
                y = 129
                ' Sixty-four single boxes, slots 129–192, at the same pitch as the pair rows, so
                ' slot 129 + k sits beside pair row k. No connectors are drawn for this column.
                Do While y <= 192
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    ' Single boxes are BRHeight tall instead of the pair box's Mbottom − 1.
                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                    y = y + 1
                Loop

                '64 to 32
                playY = (Mcarry + BRHeight)
                ' The new start is 9 + 11 = 20, the bottom edge of slot 129. With the pitch
                ' doubled to 42, slot 193 (20 to 31) sits between slots 129 (9 to 20) and 130 (30
                ' to 41).
                Mcarry = playY
                ' X moves another full width, to 530 on legal.
                PAlign = PAlign + BRwidth
                y = 193
                ' Thirty-two boxes, slots 193–224, each one between a pair of boxes in the
                ' previous column.
                Do While y <= 224
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                    y = y + 1
                Loop

                'MARK - - Connect 2nd bracket
                y = 193
                ' For each odd slot, a vertical line runs down the right edge (X = 530 + 50 = 580)
                ' from that slot's top to the bottom of the next slot. For 193 and 194 that is Y
                ' 20 to 62 + 11 = 73. This loop must follow the placement loop, since it reads
                ' both slots from PosXY.
                Do While y <= 224
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                    y = y + 2
                Loop

                '
                '		MARK_1st_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (BRHeight * 2) 'carry over value
                ' The start is 20 + 2 × 11 = 42, which Mcarry keeps for blocks that read it later
                ' in this case.
                Mcarry = playY
                ' From here each column steps BRwidth − Bcramp, 40 units on legal, so it overlaps
                ' the previous column by 10. X is 570 for this range.
                PAlign = PAlign + BRwidth - Bcramp
                ' The MODLanding bounds are module values, and boxes are placed 2 × Mbottom = 42
                ' apart starting at Y 42. The connector loop below steps by two from MODLanding1
                ' and joins each slot to the next one, so it expects the range to pair up from its
                ' first slot.
                For y = MODLanding1 To MODLanding2 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                Next
                For y = MODLanding1 To MODLanding2 Step 2
                    ' Same right-edge connector as the 193 column, drawn only after every slot in
                    ' the range is recorded.
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_2nd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = PosXY(194, 2) 'carry over value
                ' The start Y is read back from slot 194 (62 on legal), so the 193–224 loop must
                ' already have run. Slot 225 then lines up with the second box of that column.
                Mcarry = playY
                ' X is 610 on legal, another 40-unit step.
                PAlign = PAlign + BRwidth - Bcramp
                '32 to 16
                For y = 225 To 240 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                For y = 225 To 240 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_3rd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = PosXY(195, 2) 'carry over value
                ' The start is the Y of slot 195 (20 + 2 × 42 = 104). Slots 241–248 follow at X
                ' 650, placed 8 × Mbottom = 168 apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '16 to 8
                For y = 241 To 248 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                For y = 241 To 248 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_4th_COLUMN
                '//////////////////////////////////////////////////////////
                playY = PosXY(197, 2) 'carry over value
                ' The start is the Y of slot 197 (20 + 4 × 42 = 188). Slots 249–252 follow at X
                ' 690, placed 336 apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '8 to 4
                For y = 249 To 252 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 16))
                Next
                For y = 249 To 252 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_5th_COLUMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 8) 'carry over value
                ' The start is 188 + 8 × 21 = 356, from Mcarry instead of the table. Slots 253 and
                ' 254 land at 356 and 356 + 672 = 1028, at X 730.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '4 to 2
                For y = 253 To 254 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 32))
                Next
                For y = 253 To 254 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_6th_COLUMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 16) 'carry over value
                ' The start is 356 + 16 × 21 = 692, midway between 253 and 254. This column steps
                ' BRwidth − 2 × Bcramp = 30 units, so the single box 255 sits at X 760 on legal,
                ' and no connector leaves it.
                Mcarry = playY
                PAlign = PAlign + BRwidth - (Bcramp * 2)
                '2 to 1
                y = 255
                PosXY(y, 1) = PAlign
                PosXY(y, 2) = playY

                e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                '
                '		MARK - RIGHT_TOP_BRACKET_START
                '//////////////////////////////////////////////////////////
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                ' The right half restarts at the same centred Y (9 on legal), so slot 257 is level
                ' with slot 129 across the pair column.
                Mcarry = playY
                ' BoxAlign − BRwidth puts the first right column directly left of the pair column
                ' (380 on legal). Each later right column subtracts from X.
                PAlign = BoxAlign - BRwidth
                '128 to 64
                For y = 257 To 320 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                Next

                ' The start is the Y of slot 193 (20). Unlike the left 193 column, this column
                ' keeps a pitch of Mbottom and holds 64 slots, 321–384, so slot 321 (20 to 31)
                ' sits between 257 (9 to 20) and 258 (30 to 41).
                playY = PosXY(193, 2)
                Mcarry = playY
                ' X is 330 on legal, a full-width step with no overlap.
                PAlign = PAlign - BRwidth
                '64 to 32
                For y = 321 To 384 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    ' Odd slots keep the full BRwidth and even slots are drawn 5 units narrower
                    ' (45 on legal). The fill on the next line uses the same width minus 2. IIf
                    ' evaluates both branches and returns an Object that is converted where it is
                    ' used.
                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + Mbottom))
                Next

                ' The start is the Y of slot 258 (30). Slots 385–416 follow at X 280, placed 42
                ' apart.
                playY = PosXY(258, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '32 to 16
                For y = 385 To 416 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + (Mbottom * 2)))
                Next
                For y = 385 To 416 Step 2
                    ' Right-half connectors join left edges. The line runs from the top-left of
                    ' slot y to the bottom-left of slot y + 1, and both share X, so it is
                    ' vertical. For 385 and 386 it runs from Y 30 to 72 + 11 = 83 at X 280.
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                ' The extra right column is drawn only when Tour.TDefinition(7) is 1. The title
                ' below adds "Extended " on the same test.
                If Tour.TDefinition(7) = 1 Then
                    ' The start is the Y of slot 259 (51), and X steps BRwidth − Bcramp leftward
                    ' to 240 on legal.
                    playY = PosXY(259, 2)
                    Mcarry = playY
                    PAlign = PAlign - BRwidth + Bcramp
                    '16 to 8
                    For y = MODLast1 To MODLast2 Step 1
                        ' The final slot of the range does not follow the 42-unit pitch. It is
                        ' placed 5 units below the Y recorded for slot 480 at that moment.
                        If y = MODLast2 Then playY = PosXY(480, 2) + 5
                        PosXY(y, 1) = PAlign
                        PosXY(y, 2) = playY

                        e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                        playY = (playY + (Mbottom * 2))
                    Next
                    'MARK - - Connect Drawlines
                    For y = MODLast1 To MODLast2 Step 2
                        ' Same left-edge vertical connector as the 385 column, joining each
                        ' odd-offset slot of the range to the next.
                        e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                    Next
                End If

                '
                '		***************************
                '		MARK - LOS PRINT_PRO
                '		***************************
                Hall_BotLeft(e)
                ' These three calls receive only the event arguments and run after the whole
                ' layout is in PosXY.
                When_TopRight(e)
                Power_BotRight(e)

                ' The title joins the fixed text, an optional "Extended ", the upper-cased ModName
                ' and " Elimination". For example, a ModName of "double" with the extended flag
                ' set gives "BRACKET 128 / 16L Extended DOUBLE Elimination".
                PrintFormat("BRACKET 128 / 16L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") _
                    & UCase(ModName) & " Elimination", e, False, True)

            ' Case 2 places 225–240 before the MODLanding range. On the right half it adds slots
            ' 417–448 and 449–464 before the optional MODLast range. Its sizes match case 1.
            Case 2
                '		MARK Top Right - Bottom Left
                If Paper128Legal = True Then
                    PrintFont = FontA6
                    Mtop = 5
                    BRwidth = 50
                    BRHeight = 11
                    Mbottom = 21
                    Bcramp = 10
                    BoxAlign = 430
                ElseIf Paper128Tabloid = True Then
                    PrintFont = FontTM7
                    Mtop = 15
                    BRwidth = 60
                    BRHeight = 13
                    Mbottom = 25
                    Bcramp = 10
                    BoxAlign = 580
                Else
                    PrintFont = FontTM7
                End If

                ' The clear repeats so this case reads back only its own positions.
                Array.Clear(PosXY, 0, PosXY.Length)
                playY = Mtop
                PAlign = BoxAlign
                y = 1
                ' This paired column and the next two blocks repeat case 1 exactly, so on legal
                ' paper slots 193 and 194 again sit at Y 20 and 62.
                Do While y <= 128
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY
                    PosXY(y + 1, 1) = PAlign
                    PosXY(y + 1, 2) = playY + BRHeight

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, Mbottom - 1)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, Mbottom - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    If Paper128Tabloid = True Then
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 1)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 14)
                        AddSequence(e, y, PAlign + 1, playY, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 15, 1, 1)
                    Else
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 2)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 11)
                        AddSequence(e, y, PAlign + 1, playY - 1, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 12, 1, 1)
                    End If
                    playY = playY + Mbottom
                    y = y + 2
                Loop

                '128 to 64
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                Mcarry = playY
                PAlign = PAlign + BRwidth
                y = 129
                Do While y <= 192
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                    y = y + 1
                Loop

                '64 to 32
                playY = (Mcarry + BRHeight)
                Mcarry = playY
                PAlign = PAlign + BRwidth
                y = 193
                Do While y <= 224
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                    y = y + 1
                Loop

                'MARK - - Connect 2nd bracket
                y = 193
                Do While y <= 224
                    ' Right-edge connectors for the 193 column, the same as in case 1.
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                    y = y + 2
                Loop

                '32 to 16
                playY = Mcarry + (BRHeight * 2) 'carry over value
                ' The start is 20 + 22 = 42, now used for slots 225–240 instead of the MODLanding
                ' range.
                Mcarry = playY
                ' X is 530 + 40 = 570 on legal.
                PAlign = PAlign + BRwidth - Bcramp
                ' Sixteen boxes placed 84 apart: 42, 126, 210, and so on.
                For y = 225 To 240 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                For y = 225 To 240 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_1st_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (BRHeight * 4) 'carry over value
                ' The MODLanding range starts at 42 + 4 × 11 = 86 at X 610 and is placed 84 apart.
                ' Mcarry is not updated here and still holds 42, because the next column reads its
                ' Y from the table.
                PAlign = PAlign + BRwidth - Bcramp
                For y = MODLanding1 To MODLanding2 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                For y = MODLanding1 To MODLanding2 Step 2
                    ' Right-edge connectors for the MODLanding range, stepping two slots from
                    ' MODLanding1.
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_2nd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = PosXY(226, 2) 'carry over value
                ' The start is the Y of slot 226 (42 + 84 = 126). Slots 241–248 follow at X 650,
                ' placed 168 apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '16 to 8
                For y = 241 To 248 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                For y = 241 To 248 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_3rd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = PosXY(227, 2) 'carry over value
                ' The start is the Y of slot 227 (210). Slots 249–252 follow at X 690, placed 336
                ' apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '8 to 4
                For y = 249 To 252 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 16))
                Next
                For y = 249 To 252 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_4th_COLUMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 8) 'carry over value
                ' The start is 210 + 168 = 378. Slots 253 and 254 sit at 378 and 1050, at X 730.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '4 to 2
                For y = 253 To 254 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 32))
                Next
                For y = 253 To 254 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_6_BRIDGERIGHT
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 16) 'carry over value
                ' The start is 378 + 336 = 714. Slot 255 sits at X 730 + 50 − 20 = 760.
                Mcarry = playY
                PAlign = PAlign + BRwidth - (Bcramp * 2)
                '2 to 1
                y = 255
                PosXY(y, 1) = PAlign
                PosXY(y, 2) = playY

                e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                '
                '		MARK - RIGHT_TOP_BRACKET_START
                '//////////////////////////////////////////////////////////
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                Mcarry = playY
                ' The right half starts at X 380 and Y 9, as in case 1. The 257, 321 and 385
                ' columns that follow repeat case 1.
                PAlign = BoxAlign - BRwidth
                '128 to 64
                For y = 257 To 320 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                Next

                playY = PosXY(193, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '64 to 32
                For y = 321 To 384 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + Mbottom))
                Next

                playY = PosXY(258, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '32 to 16
                For y = 385 To 416 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + (Mbottom * 2)))
                Next
                For y = 385 To 416 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                'carry over colummn left if cramped
                PAlign = PAlign - BRwidth + Bcramp
                ' X has just stepped to 280 − 50 + 10 = 240. The start is the Y of slot 259 (51),
                ' and slots 417–448 follow, placed 42 apart.
                playY = PosXY(259, 2)
                For y = 417 To 448 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                Next
                'MARK - - Connect Drawlines
                For y = 417 To 448 Step 2
                    ' Left-edge connectors at X 240, for example slot 417 top (51) to slot 418
                    ' bottom (93 + 11 = 104).
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                ' The start is the Y of slot 386 (72). The next line moves X to 200, and slots
                ' 449–464 follow, placed 84 apart.
                playY = PosXY(386, 2)
                PAlign = PAlign - BRwidth + Bcramp
                For y = 449 To 464 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                'MARK - - Connect Drawlines
                For y = 449 To 464 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                If Tour.TDefinition(7) = 1 Then
                    ' The optional range starts at the Y of slot 387 (114) and X 160, placed 84
                    ' apart.
                    playY = PosXY(387, 2)
                    Mcarry = playY
                    PAlign = PAlign - BRwidth + Bcramp
                    For y = MODLast1 To MODLast2 Step 1
                        ' The final slot of the range takes the Y of slot 448, the last box of the
                        ' 417 column: 51 + 31 × 42 = 1353 on legal.
                        If y = MODLast2 Then
                            playY = PosXY(448, 2)
                            PosXY(y, 2) = playY
                        End If
                        PosXY(y, 1) = PAlign
                        PosXY(y, 2) = playY

                        e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                        playY = (playY + (Mbottom * 4))
                    Next
                    'MARK - - Connect Drawlines
                    For y = MODLast1 To MODLast2 Step 2
                        e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                    Next
                End If

                '
                '		***************************
                '		MARK - LOS PRINT_PRO
                '		***************************
                If Tour.TDefinition(7) = 1 Then
                    ' The Hall_Custom caption goes at the left margin plus 10 and 10 units below a
                    ' stored slot. That slot is 466 when extended, and otherwise 450, which gives
                    ' 72 + 84 + 10 = 166 on legal.
                    Hall_Custom(e, e.MarginBounds.Left + 10, PosXY(466, 2) + 10)
                Else
                    Hall_Custom(e, e.MarginBounds.Left + 10, PosXY(450, 2) + 10)
                End If

                When_TopRight(e)
                Power_BotRight(e)

                ' Same title pattern as case 1 with the 8L suffix.
                PrintFormat("BRACKET 128 / 8L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") _
                    & UCase(ModName) & " Elimination", e, False, True)

            ' Case 3 places the MODLanding range after 241–248. On the right half it adds four
            ' columns (417, 449, 465 and 481) before the optional MODLast range. On legal paper
            ' the whole chart is shifted right by half a box.
            Case 3
                '		MARK TopRight - BottomRight
                If Paper128Legal = True Then
                    PrintFont = FontA6
                    Mtop = 5
                    BRwidth = 50
                    BRHeight = 11
                    Mbottom = 21
                    Bcramp = 10
                    ' 430 + 50 / 2 = 455, since the division yields exactly 25. Every X in this
                    ' case is therefore 25 units right of the case 1 values on legal. Tabloid
                    ' keeps 580.
                    BoxAlign = 430 + (BRwidth / 2) 'CenterPrint Offset
                ElseIf Paper128Tabloid = True Then
                    PrintFont = FontTM7
                    Mtop = 15
                    BRwidth = 60
                    BRHeight = 13
                    Mbottom = 25
                    Bcramp = 10
                    BoxAlign = 580
                Else
                    PrintFont = FontTM7
                End If

                Array.Clear(PosXY, 0, PosXY.Length)
                playY = Mtop
                PAlign = BoxAlign
                y = 1
                Do While y <= 128
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY
                    PosXY(y + 1, 1) = PAlign
                    PosXY(y + 1, 2) = playY + BRHeight

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, Mbottom - 1)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, Mbottom - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    If Paper128Tabloid = True Then
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 1)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 14)
                        AddSequence(e, y, PAlign + 1, playY, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 15, 1, 1)
                    Else
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 2)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 11)
                        AddSequence(e, y, PAlign + 1, playY - 1, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 12, 1, 1)
                    End If
                    playY = playY + Mbottom
                    y = y + 2
                Loop

                '128 to 64
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                Mcarry = playY
                ' On legal paper the paired column is at 455, this column at 505 and the 193
                ' column at 555. Their Y values match case 1.
                PAlign = PAlign + BRwidth
                y = 129
                Do While y <= 192
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                    y = y + 1
                Loop

                '64 to 32
                playY = (Mcarry + BRHeight)
                Mcarry = playY
                PAlign = PAlign + BRwidth
                y = 193
                Do While y <= 224
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                    y = y + 1
                Loop

                'MARK - - Connect 2nd bracket
                y = 193
                Do While y <= 224
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                    y = y + 2
                Loop

                '32 to 16
                playY = Mcarry + (BRHeight * 2) 'carry over value
                ' The start is 42, as in case 2, and X is 595 on legal.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                ' Slots 225–240 are placed 84 apart, as in case 2.
                For y = 225 To 240 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                For y = 225 To 240 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '16 to 8
                playY = Mcarry + (BRHeight * 4) 'carry over value
                ' The start is 42 + 4 × 11 = 86 for slots 241–248. It is computed from Mcarry
                ' instead of the table.
                Mcarry = playY
                ' X is 635, and the boxes are placed 168 apart.
                PAlign = PAlign + BRwidth - Bcramp
                For y = 241 To 248 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                For y = 241 To 248 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_1st_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 4) 'carry over value
                ' The MODLanding range starts at 86 + 4 × 21 = 170 at X 675 and is placed 168
                ' apart. Mcarry is left at 86.
                PAlign = PAlign + BRwidth - Bcramp
                For y = MODLanding1 To MODLanding2 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                For y = MODLanding1 To MODLanding2 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_2nd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = PosXY(242, 2) 'carry over value
                ' The start is the Y of slot 242 (86 + 168 = 254). Slots 249–252 follow at X 715,
                ' placed 336 apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '8 to 4
                For y = 249 To 252 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 16))
                Next
                For y = 249 To 252 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_3rd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 8) 'carry over value
                ' The start is 254 + 168 = 422. Slots 253 and 254 sit at 422 and 1094, at X 755.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '4 to 2
                For y = 253 To 254 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 32))
                Next
                For y = 253 To 254 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_5th_COLUMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 16) 'carry over value
                ' The start is 422 + 336 = 758. Slot 255 sits at X 755 + 50 − 20 = 785 on legal.
                Mcarry = playY
                PAlign = PAlign + BRwidth - (Bcramp * 2)
                '2 to 1
                y = 255
                PosXY(y, 1) = PAlign
                PosXY(y, 2) = playY

                e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                '
                '		MARK - RIGHT_TOP_BRACKET_START
                '//////////////////////////////////////////////////////////
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                Mcarry = playY
                ' The right half starts at 455 − 50 = 405. It then steps to 355 and 305 for the
                ' 321 and 385 columns, with the same Y values as case 1.
                PAlign = BoxAlign - BRwidth
                '128 to 64
                For y = 257 To 320 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                Next

                playY = PosXY(193, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '64 to 32
                For y = 321 To 384 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + Mbottom))
                Next

                playY = PosXY(258, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '32 to 16
                For y = 385 To 416 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + (Mbottom * 2)))
                Next
                For y = 385 To 416 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                'carry over colummn left if cramped
                PAlign = PAlign - BRwidth + Bcramp
                ' X has just stepped to 265, and slots 417–448 start at the Y of slot 259 (51),
                ' placed 42 apart.
                playY = PosXY(259, 2)
                For y = 417 To 448 Step 1
                    ' When the extended flag is set, the last slot of this column is moved to the
                    ' Y recorded for slot 504 at that moment instead of following the pitch.
                    If y = 448 Then
                        If Tour.TDefinition(7) = 1 Then playY = PosXY(504, 2)
                    End If
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                Next
                'MARK - - Connect Drawlines
                For y = 417 To 448 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                ' The start is the Y of slot 386 (72). X moves to 225, and slots 449–464 are
                ' placed 84 apart.
                playY = PosXY(386, 2)
                PAlign = PAlign - BRwidth + Bcramp
                For y = 449 To 464 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                'MARK - - Connect Drawlines
                For y = 449 To 464 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                '//////////////////////////////////////////////////////////
                '		MARK BUMP_DOWN_CRAMP_EXTENDER 64 TO 32
                '//////////////////////////////////////////////////////////
                playY = PosXY(387, 2)
                ' The start is the Y of slot 387 (114). X moves to 185, and slots 465–480 are
                ' placed 84 apart.
                Mcarry = playY
                PAlign = PAlign - BRwidth + Bcramp
                For y = 465 To 480 Step 1
                    ' As in the 417 column, the extended flag moves slot 480 to the Y recorded for
                    ' slot 504.
                    If y = 480 Then
                        If Tour.TDefinition(7) = 1 Then playY = PosXY(504, 2) 'extended cramped bracket gap extra space line
                    End If
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    ' Here even slots are drawn 3 units narrower (47 on legal), and the fill
                    ' follows the same width.
                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + (Mbottom * 4)))
                Next
                'MARK - - Connect Drawlines
                For y = 465 To 480 Step 2
                    ' Left-edge connectors at X 185, joining each odd slot's top to the next
                    ' slot's bottom.
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK - CRAMMED_EXTENDED with last BRIDGE CONNECTING to bracket
                '//////////////////////////////////////////////////////////
                playY = PosXY(450, 2)
                ' The start is the Y of slot 450 (72 + 84 = 156). X moves to 145, and slots
                ' 481–488 are placed 168 apart.
                Mcarry = playY
                PAlign = PAlign - BRwidth + Bcramp
                '16 to 8
                For y = 481 To 488 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                'MARK - - Connect Drawlines
                For y = 481 To 488 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                If Tour.TDefinition(7) = 1 Then
                    ' The optional range starts at the Y of slot 451 (240) and X 105, placed 168
                    ' apart.
                    playY = PosXY(451, 2)
                    Mcarry = playY
                    PAlign = PAlign - BRwidth + Bcramp
                    For y = MODLast1 To MODLast2 Step 1
                        ' The last slot of the range also takes the Y recorded for slot 504.
                        If y = MODLast2 Then playY = PosXY(504, 2)
                        PosXY(y, 1) = PAlign
                        PosXY(y, 2) = playY

                        e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                        playY = (playY + (Mbottom * 8))
                    Next
                    'MARK - - Connect Drawlines
                    For y = MODLast1 To MODLast2 Step 2
                        e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                    Next
                End If

                If Tour.TDefinition(7) = 1 Then
                    ' The caption Y is slot 490 plus 10 when extended. Otherwise it is slot 468
                    ' plus 10, which gives 114 + 3 × 84 + 10 = 376 on legal.
                    Hall_Custom(e, e.MarginBounds.Left + 10, PosXY(490, 2) + 10)
                Else
                    Hall_Custom(e, e.MarginBounds.Left + 10, PosXY(468, 2) + 10)
                End If

                When_TopRight(e)
                Power_BotRight(e)

                ' Same title pattern with the 4L suffix.
                PrintFormat("BRACKET 128 / 4L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") _
                    & UCase(ModName) & " Elimination", e, False, True)

            ' Case 4 places the MODLanding range after 249–252, so only 253–255 follow it. On the
            ' right half it adds six columns (417 to 497) before the optional MODLast range. It
            ' uses a larger Bcramp than the other cases.
            Case 4
                '		MARK Bottom Right - Top Right
                If Paper128Legal = True Then
                    PrintFont = FontA6
                    Mtop = 5
                    BRwidth = 50
                    BRHeight = 11
                    Mbottom = 21
                    ' Bcramp is 16 on legal and 12 on tabloid, so later columns overlap by those
                    ' amounts. On legal that gives a 34-unit step instead of 40.
                    Bcramp = 16
                    ' BoxAlign is 460 on legal and 575 on tabloid, differing from the other cases.
                    BoxAlign = 460
                ElseIf Paper128Tabloid = True Then
                    PrintFont = FontTM7
                    Mtop = 15
                    BRwidth = 60
                    BRHeight = 13
                    Mbottom = 25
                    Bcramp = 12
                    BoxAlign = 575
                Else
                    PrintFont = FontTM7
                End If

                Array.Clear(PosXY, 0, PosXY.Length)
                playY = Mtop
                PAlign = BoxAlign
                y = 1
                Do While y <= 128
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY
                    PosXY(y + 1, 1) = PAlign
                    PosXY(y + 1, 2) = playY + BRHeight

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, Mbottom - 1)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, Mbottom - 3)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    If Paper128Tabloid = True Then
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 1)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 14)
                        AddSequence(e, y, PAlign + 1, playY, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 15, 1, 1)
                    Else
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, FontA6, Brushes.Black, (PAlign + 1), playY - 2)
                        e.Graphics.DrawString(Pool.PlayRoot(y + 1).Text, FontA6, Brushes.Black, (PAlign + 1), playY + 11)
                        AddSequence(e, y, PAlign + 1, playY - 1, 1, 1)
                        AddSequence(e, y + 1, PAlign + 1, playY + 12, 1, 1)
                    End If
                    playY = playY + Mbottom
                    y = y + 2
                Loop

                '128 to 64
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                Mcarry = playY
                ' On legal paper the first three columns sit at 460, 510 and 560. Their Y values
                ' match case 1.
                PAlign = PAlign + BRwidth
                y = 129
                Do While y <= 192
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                    y = y + 1
                Loop

                '64 to 32
                playY = (Mcarry + BRHeight)
                Mcarry = playY
                PAlign = PAlign + BRwidth
                y = 193
                Do While y <= 224
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                    y = y + 1
                Loop

                'MARK - - Connect 2nd bracket
                y = 193
                Do While y <= 224
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                    y = y + 2
                Loop

                '32 to 16
                playY = Mcarry + (BRHeight * 2) 'carry over value
                Mcarry = playY
                ' The start is 42 at X 560 + 50 − 16 = 594, and slots 225–240 are placed 84 apart.
                PAlign = PAlign + BRwidth - Bcramp
                For y = 225 To 240 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                For y = 225 To 240 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '16 to 8
                playY = Mcarry + (BRHeight * 4) 'carry over value
                ' The start is 86. X moves to 628, and slots 241–248 are placed 168 apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                For y = 241 To 248 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                For y = 241 To 248 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '8 to 4
                playY = Mcarry + (Mbottom * 4) 'carry over value
                ' The start is 86 + 4 × 21 = 170. X moves to 662, and slots 249–252 are placed 336
                ' apart.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                For y = 249 To 252 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 16))
                Next
                For y = 249 To 252 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_1st_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (BRHeight * 16) 'carry over value
                ' The MODLanding range starts at 170 + 16 × 11 = 346. It uses BRHeight, not
                ' Mbottom, as the multiplier.
                Mcarry = playY
                ' X moves to 696, and the boxes are placed 16 × Mbottom = 336 apart.
                PAlign = PAlign + BRwidth - Bcramp
                For y = MODLanding1 To MODLanding2 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 16))
                Next
                For y = MODLanding1 To MODLanding2 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_2nd_COLUMMN
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 8) 'carry over value
                ' The start is 346 + 168 = 514. X moves to 730, and slots 253 and 254 sit at 514
                ' and 1186.
                Mcarry = playY
                PAlign = PAlign + BRwidth - Bcramp
                '4 to 2
                For y = 253 To 254 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 32))
                Next
                For y = 253 To 254 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1) + BRwidth, PosXY(y, 2), PosXY(y, 1) + BRwidth, PosXY(y + 1, 2) + BRHeight)
                Next
                '
                '		MARK_6_BRIDGERIGHT
                '//////////////////////////////////////////////////////////
                playY = Mcarry + (Mbottom * 16) 'carry over value
                ' The start is 514 + 336 = 850. Slot 255 sits at X 730 + 50 − 32 = 748 on legal.
                Mcarry = playY
                PAlign = PAlign + BRwidth - (Bcramp * 2)
                '2 to 1
                y = 255
                PosXY(y, 1) = PAlign
                PosXY(y, 2) = playY

                e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                '
                '		MARK - RIGHT_TOP_BRACKET_START
                '//////////////////////////////////////////////////////////
                playY = (Mtop + (Mbottom - BRHeight) / 2 - 1)
                Mcarry = playY
                ' The right half starts at 460 − 50 = 410. It then steps to 360 and 310 for the
                ' 321 and 385 columns.
                PAlign = BoxAlign - BRwidth
                '128 to 64
                For y = 257 To 320 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, (PAlign), playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = playY + Mbottom
                Next

                playY = PosXY(193, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '64 to 32
                For y = 321 To 384 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 5) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + Mbottom))
                Next

                playY = PosXY(258, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth
                '32 to 16
                For y = 385 To 416 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + (Mbottom * 2)))
                Next
                For y = 385 To 416 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                'carry over colummn left if cramped
                PAlign = PAlign - BRwidth + Bcramp
                ' X has just stepped to 310 − 50 + 16 = 276, and slots 417–448 start at Y 51,
                ' placed 42 apart.
                playY = PosXY(259, 2)
                For y = 417 To 448 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 2))
                Next
                'MARK - - Connect Drawlines
                For y = 417 To 448 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                ' The start is 72. X moves to 242, and slots 449–464 are placed 84 apart.
                playY = PosXY(386, 2)
                PAlign = PAlign - BRwidth + Bcramp
                For y = 449 To 464 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 4))
                Next
                'MARK - - Connect Drawlines
                For y = 449 To 464 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                '//////////////////////////////////////////////////////////
                '		MARK DOWN 64 TO 32
                '//////////////////////////////////////////////////////////
                playY = PosXY(387, 2)
                ' The start is the Y of slot 387 (114). X moves to 208, and slots 465–480 are
                ' placed 84 apart.
                Mcarry = playY
                PAlign = PAlign - BRwidth + Bcramp
                For y = 465 To 480 Step 1
                    ' Slot 480 is always repositioned in this case: to the Y recorded for slot 508
                    ' when the extended flag is set, and otherwise to the Y recorded for slot 504.
                    If y = 480 Then
                        If Tour.TDefinition(7) = 1 Then playY = PosXY(508, 2) Else playY = PosXY(504, 2)
                    End If
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 3), BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, IIf(y Mod 2 <> 0, BRwidth, BRwidth - 3) - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = ((playY + (Mbottom * 4)))
                Next
                'MARK - - Connect Drawlines
                For y = 465 To 480 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                '//////////////////////////////////////////////////////////
                '		MARK - CRAMMED_EXTENDED with last BRIDGE
                '//////////////////////////////////////////////////////////
                playY = PosXY(450, 2)
                ' The start is the Y of slot 450 (156). X moves to 174, and slots 481–488 are
                ' placed 168 apart.
                Mcarry = playY
                PAlign = PAlign - BRwidth + Bcramp
                '16 to 8
                For y = 481 To 488 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                'MARK - - Connect Drawlines
                For y = 481 To 488 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                '
                '		MARK_7_BRIDGER_cramped
                '//////////////////////////////////////////////////////////
                PAlign = PAlign - BRwidth + Bcramp
                ' X has just stepped to 140, and slots 489–496 start at the Y of slot 451 (240),
                ' placed 168 apart.
                playY = PosXY(451, 2)
                For y = 489 To 496 Step 1
                    ' Slot 496 is repositioned by the same rule as slot 480: the Y of slot 508
                    ' when extended, otherwise that of slot 504.
                    If y = 496 Then
                        If Tour.TDefinition(7) = 1 Then playY = PosXY(508, 2) Else playY = PosXY(504, 2)
                    End If
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 8))
                Next
                'MARK - - Connect Drawlines
                For y = 489 To 496 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                ' The start is the Y of slot 482 (156 + 168 = 324). X moves to 106, and slots
                ' 497–500 are placed 336 apart.
                playY = PosXY(482, 2)
                Mcarry = playY
                PAlign = PAlign - BRwidth + Bcramp
                '4 to 2
                For y = 497 To 500 Step 1
                    PosXY(y, 1) = PAlign
                    PosXY(y, 2) = playY

                    e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                    rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                    e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                    e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                    playY = (playY + (Mbottom * 16))
                Next
                'MARK - - Connect Drawlines
                For y = 497 To 500 Step 2
                    e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                Next

                If Tour.TDefinition(7) = 1 Then
                    ' The optional range starts at the Y of slot 483 (492) and X 72, placed 336
                    ' apart. Its final slot takes the Y recorded for slot 508.
                    playY = PosXY(483, 2)
                    Mcarry = playY
                    PAlign = PAlign - BRwidth + Bcramp
                    For y = MODLast1 To MODLast2 Step 1
                        If y = MODLast2 Then playY = PosXY(508, 2)
                        PosXY(y, 1) = PAlign
                        PosXY(y, 2) = playY

                        e.Graphics.DrawRectangle(Pens.DarkOrange, PAlign, playY, BRwidth, BRHeight)
                        rectRoot = New RectangleF(PAlign + 1, playY + 1, BRwidth - 2, BRHeight - 2)
                        e.Graphics.FillRectangle(Brushes.Beige, rectRoot)
                        e.Graphics.DrawString(Pool.PlayRoot(y).Text, PrintFont, Brushes.Black, (PAlign + 1), playY + w)
                        playY = (playY + (Mbottom * 16))
                    Next
                    'MARK - - Connect Drawlines
                    For y = MODLast1 To MODLast2 Step 2
                        e.Graphics.DrawLine(Pens.DarkOrange, PosXY(y, 1), PosXY(y, 2), PosXY(y + 1, 1), PosXY(y + 1, 2) + BRHeight)
                    Next
                End If

                '
                '		***************************
                '		MARK - LOS PRINT_PRO
                '		***************************
                If Tour.TDefinition(7) = 1 Then
                    ' The caption Y is slot 502 plus 10 when extended. Otherwise it is slot 492
                    ' plus 10, which gives 240 + 3 × 168 + 10 = 754 on legal.
                    Hall_Custom(e, e.MarginBounds.Left + 10, PosXY(502, 2) + 10)
                Else
                    Hall_Custom(e, e.MarginBounds.Left + 10, PosXY(492, 2) + 10)
                End If

                When_TopRight(e)
                Power_BotRight(e)

                ' Same title pattern with the 2L suffix.
                PrintFormat("BRACKET 128 / 2L " & IIf(Tour.TDefinition(7) = 1, "Extended ", "") _
                    & UCase(ModName) & " Elimination", e, False, True)

        End Select

        '		MARK - RANKING BRACKET LAYING
        RankBreak(e)

        '
        '	    MARK - PAINT WINNER STRIPE
        '		***************************
        For y = 225 To 511
            ' Slots 225 to 511 whose PlayRoot back colour matches SchemeCol(2) or SchemeCol(3) get
            ' a black outline. Slots 1–224 are never outlined by this pass.
            If Pool.PlayRoot(y).BackColor = SchemeCol(2) Or Pool.PlayRoot(y).BackColor = SchemeCol(3) Then
                ' The outline is drawn over the orange one at the position stored in PosXY, always
                ' BRwidth by BRHeight. It therefore depends on the layout above having recorded
                ' that slot.
                e.Graphics.DrawRectangle(Pens.Black, PosXY(y, 1), PosXY(y, 2), BRwidth, BRHeight)
            End If
        Next

        ' Runs after the outlines, so anything it draws lies on top of them.
        MatchTime(e, False)

        Dim Tlevel As String
        ' Game type codes map to text as 1 → "9 Ball", 3 → "8 Ball", 2 → "10 Ball", and 4 → the
        ' trimmed TGameSType. Any other value prints "Not Set".
        If Tour.TGameType = 1 Then
            Tlevel = "9 Ball"
        ElseIf Tour.TGameType = 3 Then
            Tlevel = "8 Ball"
        ElseIf Tour.TGameType = 2 Then
            Tlevel = "10 Ball"
        ElseIf Tour.TGameType = 4 Then
            Tlevel = Trim(Tour.TGameSType)
        Else
            Tlevel = "Not Set"
        End If

        '
        '		***************************
        '		MARK - Logo LOS PRINT_PRO
        '		***************************
        rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 15, 175, 45)
        ' The logo area is 175 by 45 units at the left margin plus 10 and the top margin plus 15,
        ' above the header lines drawn below.
        strFormat.Alignment = StringAlignment.Center
        ' DrawImage with a RectangleF scales the logo's background image to fill that rectangle.
        e.Graphics.DrawImage(Pool.imaLogo.BackgroundImage, rectRoot)

        ' Header text is drawn only when TourON or TourSim is set. Otherwise the page shows the
        ' logo without the name, game or date lines.
        If Pool.TourON = True Or Pool.TourSim = True Then
            'TOP NAME
            strFormat.Alignment = StringAlignment.Near
            rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 65, 350, 100)
            ' The name, game and date lines sit 15 units apart at top + 65, 80 and 95. Each is
            ' drawn into its own layout rectangle (350 wide for the name, 250 for the others), so
            ' long text wraps within it.
            e.Graphics.DrawString(Trim(Tour.Tname), FontA9B, Brushes.Black, rectRoot, strFormat)
            'MIDDLE EVENT
            strFormat.Alignment = StringAlignment.Near
            rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 80, 250, 100)
            ' For example, game type 1 prints "9 Ball Tournament".
            e.Graphics.DrawString(Tlevel & " Tournament", FontA9B, Brushes.Black, rectRoot, strFormat)
            rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top + 95, 250, 100)
            ' The date text from MakeDate is followed by a space and Tour.TDrawTime.
            e.Graphics.DrawString(MakeDate(Tour.EventDate, True, False, False) & " " & Tour.TDrawTime, FontA9B, Brushes.Black, rectRoot, strFormat)
        End If
        ' Set last and unconditionally, so the print job ends after this page whatever layout was
        ' drawn.
        e.HasMorePages = False

        '		MARK End - 128 BRACKETS
    End Sub

#End Region


End Module
