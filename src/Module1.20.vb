' Builds the placing tables for a knockout draw of a given size and then copies them either to the
' live arrays or to the history arrays. Each table row holds a placing label such as "WINNER",
' "2nd" or "9-16", a numeric code, two rank numbers and a span count. Tsingle picks the layout:
' fixed lists for Tsingle 1 and for Tsingle 2 or 3, or, for Tsingle 4, a list built from module
' state (ModLast1, ModAfter1, ModAfter2, ModLanding1, ModLanding2, BrackTop) and
' Pool.LoseNextBreak. Tables are filled in locals first and copied out only at the end. Option
' Strict Off lets the Object returned by IIf and the Double returned by Val be stored in String
' and Short slots.
Option Strict Off
Option Explicit On
Partial Module Module1
    ''' <summary>
    ''' FromWho 1 publishes to the live arrays and FromWho 2 to the history arrays; any other value
    ''' publishes nothing, but ModStartLabNumber, ModTopLabQty and FirstRootVisible can still
    ''' change. Brack must be 16, 32, 64 or 128. For Tsingle 1 to 3, any other value leaves the
    ''' fixed tables blank.
    ''' </summary>
    Public Sub LoadTourRank(ByVal FromWho As Short, ByVal Tsingle As Short, ByVal Brack As Short, Optional ByVal FromHistory As Boolean = False)
        ' On any runtime error, control goes to errHand below, which behaves differently when
        ' FromHistory is set.
        On Error GoTo errHand
        Dim I, x2 As Short
        Dim khz As Short = 0
        Dim sq2 As Short = 0
        Dim x As Short = 0
        ' All tables are 1-based, so index 0 is unused. Twenty-one slots is the longest Tsingle 4
        ' list: 12 lower entries, 1 root, 5 round entries, 1 extra ModLanding1 entry, and 2ND and
        ' WINNER.
        Dim LastRank(21) As Short
        Dim LastPos(21) As Short
        Dim GetRank(21) As Short
        Dim LastPosi(21) As String
        Dim LastPosiT(21) As Short
        Dim LastPosiHead(21) As String
        ' Column 1 holds the codes in display order and column 2 holds the value paired with each
        ' code. Only Tsingle 4 fills it; otherwise every row is copied out as 0.
        Dim RakCol(24, 2) As Short
        For I = 1 To 24
            For x2 = 1 To 2
                RakCol(I, x2) = 0
            Next x2
        Next I

        ' LastPosiHead is never written after this loop, so FromWho 1 always copies blanks into
        ' PosiHEAD.
        For I = 1 To 21
            LastPosiHead(I) = ""
            LastPosi(I) = ""
            LastPosiT(I) = 0
            GetRank(I) = 0
            LastRank(I) = 0
            LastPos(I) = 0
        Next I

        ' A Tsingle outside 1 to 4 matches no case, so the blank tables are published as they are.
        Select Case Tsingle
            ' Rows run from the lowest placing up to WINNER, one row per round. GetRank and
            ' LastRank are equal, and ModStartLabNumber 0 means there is no second run of rows.
            Case 1
                x = 0
                ModStartLabNumber = 0
                Select Case Brack
                    Case 16
                        LastPosi(1) = "9-16" : LastPosiT(1) = 225 : GetRank(1) = 5 : LastRank(1) = 5
                        LastPosi(2) = "5-8" : LastPosiT(2) = 241 : GetRank(2) = 4 : LastRank(2) = 4
                        LastPosi(3) = "3-4" : LastPosiT(3) = 249 : GetRank(3) = 3 : LastRank(3) = 3
                        LastPosi(4) = "2nd" : LastPosiT(4) = 253 : GetRank(4) = 2 : LastRank(4) = 2
                        LastPosi(5) = "WINNER" : LastPosiT(5) = 255 : GetRank(5) = 1 : LastRank(5) = 1
                    Case 32
                        LastPosi(1) = "17-32" : LastPosiT(1) = 193 : GetRank(1) = 6 : LastRank(1) = 6
                        LastPosi(2) = "9-16" : LastPosiT(2) = 225 : GetRank(2) = 5 : LastRank(2) = 5
                        LastPosi(3) = "5-8" : LastPosiT(3) = 241 : GetRank(3) = 4 : LastRank(3) = 4
                        LastPosi(4) = "3-4" : LastPosiT(4) = 249 : GetRank(4) = 3 : LastRank(4) = 3
                        LastPosi(5) = "2nd" : LastPosiT(5) = 253 : GetRank(5) = 2 : LastRank(5) = 2
                        LastPosi(6) = "WINNER" : LastPosiT(6) = 255 : GetRank(6) = 1 : LastRank(6) = 1
                    Case 64
                        LastPosi(1) = "33-64" : LastPosiT(1) = 129 : GetRank(1) = 7 : LastRank(1) = 7
                        LastPosi(2) = "17-32" : LastPosiT(2) = 193 : GetRank(2) = 6 : LastRank(2) = 6
                        LastPosi(3) = "9-16" : LastPosiT(3) = 225 : GetRank(3) = 5 : LastRank(3) = 5
                        LastPosi(4) = "5-8" : LastPosiT(4) = 241 : GetRank(4) = 4 : LastRank(4) = 4
                        LastPosi(5) = "3-4" : LastPosiT(5) = 249 : GetRank(5) = 3 : LastRank(5) = 3
                        LastPosi(6) = "2ND" : LastPosiT(6) = 253 : GetRank(6) = 2 : LastRank(6) = 2
                        LastPosi(7) = "WINNER" : LastPosiT(7) = 255 : GetRank(7) = 1 : LastRank(7) = 1
                    Case 128
                        ' Only the 128 list starts at code 1. The other sizes start at 129, 193 or
                        ' 225.
                        LastPosi(1) = "65-128" : LastPosiT(1) = 1 : GetRank(1) = 8 : LastRank(1) = 8
                        LastPosi(2) = "33-64" : LastPosiT(2) = 129 : GetRank(2) = 7 : LastRank(2) = 7
                        LastPosi(3) = "17-32" : LastPosiT(3) = 193 : GetRank(3) = 6 : LastRank(3) = 6
                        LastPosi(4) = "9-16" : LastPosiT(4) = 225 : GetRank(4) = 5 : LastRank(4) = 5
                        LastPosi(5) = "5-8" : LastPosiT(5) = 241 : GetRank(5) = 4 : LastRank(5) = 4
                        LastPosi(6) = "3-4" : LastPosiT(6) = 249 : GetRank(6) = 3 : LastRank(6) = 3
                        LastPosi(7) = "2nd" : LastPosiT(7) = 253 : GetRank(7) = 2 : LastRank(7) = 2
                        LastPosi(8) = "WINNER" : LastPosiT(8) = 255 : GetRank(8) = 1 : LastRank(8) = 1
                End Select

            ' There are two runs of rows. The first run has descending codes from 507. The second
            ' run starts at ModStartLabNumber, climbs through codes 225, 241, 249, 253 and 255,
            ' and ends on WINNER with code 511. Labels found in both runs carry the same ranks. If
            ' Brack matches no case, ModStartLabNumber keeps its earlier value.
            Case 2, 3
                x = 0
                Select Case Brack
                    Case 16
                        LastPosi(1) = "3rd" : LastPosiT(1) = 507 : GetRank(1) = 3 : LastRank(1) = 3
                        LastPosi(2) = "4th" : LastPosiT(2) = 505 : GetRank(2) = 4 : LastRank(2) = 4
                        LastPosi(3) = "5-6" : LastPosiT(3) = 501 : GetRank(3) = 5 : LastRank(3) = 5
                        LastPosi(4) = "7-8" : LastPosiT(4) = 497 : GetRank(4) = 6 : LastRank(4) = 6
                        LastPosi(5) = "9-12" : LastPosiT(5) = 489 : GetRank(5) = 7 : LastRank(5) = 7
                        LastPosi(6) = "13-16" : LastPosiT(6) = 481 : GetRank(6) = 8 : LastRank(6) = 8

                        LastPosi(7) = "13-16" : LastPosiT(7) = 225 : GetRank(7) = 8 : LastRank(7) = 8
                        ' Although this comes after row 7 is written, 7 is the index of the row
                        ' just written: the first row of the second run.
                        ModStartLabNumber = 7
                        LastPosi(8) = "9-12" : LastPosiT(8) = 241 : GetRank(8) = 7 : LastRank(8) = 7
                        LastPosi(9) = "5-6" : LastPosiT(9) = 249 : GetRank(9) = 5 : LastRank(9) = 5
                        LastPosi(10) = "3rd" : LastPosiT(10) = 253 : GetRank(10) = 3 : LastRank(10) = 3
                        LastPosi(11) = "2nd" : LastPosiT(11) = 255 : GetRank(11) = 2 : LastRank(11) = 2
                        LastPosi(12) = "WINNER" : LastPosiT(12) = 511 : GetRank(12) = 1 : LastRank(12) = 1
                    Case 32
                        LastPosi(1) = "3rd" : LastPosiT(1) = 507 : GetRank(1) = 3 : LastRank(1) = 3
                        LastPosi(2) = "4th" : LastPosiT(2) = 505 : GetRank(2) = 4 : LastRank(2) = 4
                        LastPosi(3) = "5-6" : LastPosiT(3) = 501 : GetRank(3) = 5 : LastRank(3) = 5
                        LastPosi(4) = "7-8" : LastPosiT(4) = 497 : GetRank(4) = 6 : LastRank(4) = 6
                        LastPosi(5) = "9-12" : LastPosiT(5) = 489 : GetRank(5) = 7 : LastRank(5) = 7
                        LastPosi(6) = "13-16" : LastPosiT(6) = 481 : GetRank(6) = 8 : LastRank(6) = 8
                        LastPosi(7) = "17-24" : LastPosiT(7) = 465 : GetRank(7) = 9 : LastRank(7) = 9
                        LastPosi(8) = "25-32" : LastPosiT(8) = 449 : GetRank(8) = 10 : LastRank(8) = 10

                        LastPosi(9) = "25-32" : LastPosiT(9) = 193 : GetRank(9) = 10 : LastRank(9) = 10
                        ModStartLabNumber = 9
                        LastPosi(10) = "17-24" : LastPosiT(10) = 225 : GetRank(10) = 9 : LastRank(10) = 9
                        LastPosi(11) = "9-12" : LastPosiT(11) = 241 : GetRank(11) = 7 : LastRank(11) = 7
                        LastPosi(12) = "5-6" : LastPosiT(12) = 249 : GetRank(12) = 5 : LastRank(12) = 5
                        LastPosi(13) = "3rd" : LastPosiT(13) = 253 : GetRank(13) = 3 : LastRank(13) = 3
                        LastPosi(14) = "2nd" : LastPosiT(14) = 255 : GetRank(14) = 2 : LastRank(14) = 2
                        LastPosi(15) = "WINNER" : LastPosiT(15) = 511 : GetRank(15) = 1 : LastRank(15) = 1
                    Case 64
                        LastPosi(1) = "3rd" : LastPosiT(1) = 507 : GetRank(1) = 3 : LastRank(1) = 3
                        LastPosi(2) = "4th" : LastPosiT(2) = 505 : GetRank(2) = 4 : LastRank(2) = 4
                        LastPosi(3) = "5-6" : LastPosiT(3) = 501 : GetRank(3) = 5 : LastRank(3) = 5
                        LastPosi(4) = "7-8" : LastPosiT(4) = 497 : GetRank(4) = 6 : LastRank(4) = 6
                        LastPosi(5) = "9-12" : LastPosiT(5) = 489 : GetRank(5) = 7 : LastRank(5) = 7
                        LastPosi(6) = "13-16" : LastPosiT(6) = 481 : GetRank(6) = 8 : LastRank(6) = 8
                        LastPosi(7) = "17-24" : LastPosiT(7) = 465 : GetRank(7) = 9 : LastRank(7) = 9
                        LastPosi(8) = "25-32" : LastPosiT(8) = 449 : GetRank(8) = 10 : LastRank(8) = 10
                        LastPosi(9) = "33-48" : LastPosiT(9) = 417 : GetRank(9) = 11 : LastRank(9) = 11
                        LastPosi(10) = "49-64" : LastPosiT(10) = 385 : GetRank(10) = 12 : LastRank(10) = 12

                        LastPosi(11) = "49-64" : LastPosiT(11) = 129 : GetRank(11) = 12 : LastRank(11) = 12
                        ModStartLabNumber = 11
                        LastPosi(12) = "33-48" : LastPosiT(12) = 193 : GetRank(12) = 11 : LastRank(12) = 11
                        LastPosi(13) = "17-24" : LastPosiT(13) = 225 : GetRank(13) = 9 : LastRank(13) = 9
                        LastPosi(14) = "9-12" : LastPosiT(14) = 241 : GetRank(14) = 7 : LastRank(14) = 7
                        LastPosi(15) = "5-6" : LastPosiT(15) = 249 : GetRank(15) = 5 : LastRank(15) = 5
                        LastPosi(16) = "3rd" : LastPosiT(16) = 253 : GetRank(16) = 3 : LastRank(16) = 3
                        LastPosi(17) = "2nd" : LastPosiT(17) = 255 : GetRank(17) = 2 : LastRank(17) = 2
                        LastPosi(18) = "WINNER" : LastPosiT(18) = 511 : GetRank(18) = 1 : LastRank(18) = 1

                    Case 128
                        LastPosi(1) = "3rd" : LastPosiT(1) = 507 : GetRank(1) = 3 : LastRank(1) = 3
                        LastPosi(2) = "4th" : LastPosiT(2) = 505 : GetRank(2) = 4 : LastRank(2) = 4
                        LastPosi(3) = "5-6" : LastPosiT(3) = 501 : GetRank(3) = 5 : LastRank(3) = 5
                        LastPosi(4) = "7-8" : LastPosiT(4) = 497 : GetRank(4) = 6 : LastRank(4) = 6
                        LastPosi(5) = "9-12" : LastPosiT(5) = 489 : GetRank(5) = 7 : LastRank(5) = 7
                        LastPosi(6) = "13-16" : LastPosiT(6) = 481 : GetRank(6) = 8 : LastRank(6) = 8
                        LastPosi(7) = "17-24" : LastPosiT(7) = 465 : GetRank(7) = 9 : LastRank(7) = 9
                        LastPosi(8) = "25-32" : LastPosiT(8) = 449 : GetRank(8) = 10 : LastRank(8) = 10
                        LastPosi(9) = "33-48" : LastPosiT(9) = 417 : GetRank(9) = 11 : LastRank(9) = 11
                        LastPosi(10) = "49-64" : LastPosiT(10) = 385 : GetRank(10) = 12 : LastRank(10) = 12
                        LastPosi(11) = "65-96" : LastPosiT(11) = 321 : GetRank(11) = 13 : LastRank(11) = 13
                        ' Only in this list do the two "97-128" rows get GetRank 0 and LastRank
                        ' 14. The second of them, code 1, is the row ModStartLabNumber 13 points
                        ' at.
                        LastPosi(12) = "97-128" : LastPosiT(12) = 257 : GetRank(12) = 0 : LastRank(12) = 14
                        LastPosi(13) = "97-128" : LastPosiT(13) = 1 : GetRank(13) = 0 : LastRank(13) = 14
                        ModStartLabNumber = 13
                        LastPosi(14) = "65-96" : LastPosiT(14) = 129 : GetRank(14) = 13 : LastRank(14) = 13
                        LastPosi(15) = "33-48" : LastPosiT(15) = 193 : GetRank(15) = 11 : LastRank(15) = 11
                        LastPosi(16) = "17-24" : LastPosiT(16) = 225 : GetRank(16) = 9 : LastRank(16) = 9
                        LastPosi(17) = "9-12" : LastPosiT(17) = 241 : GetRank(17) = 7 : LastRank(17) = 7
                        LastPosi(18) = "5-6" : LastPosiT(18) = 249 : GetRank(18) = 5 : LastRank(18) = 5
                        LastPosi(19) = "3rd" : LastPosiT(19) = 253 : GetRank(19) = 3 : LastRank(19) = 3
                        LastPosi(20) = "2nd" : LastPosiT(20) = 255 : GetRank(20) = 2 : LastRank(20) = 2
                        LastPosi(21) = "WINNER" : LastPosiT(21) = 511 : GetRank(21) = 1 : LastRank(21) = 1

                End Select
            ' Builds the list at run time. ModTopLabQty is assigned only in this branch, so
            ' Tsingle 1 to 3 leave its earlier value in place.
            Case 4
                ' sq2 and x are published at the end as SinglePosTOP and FirstRootPast493. They
                ' stay 0 for every other Tsingle.
                sq2 = ModLanding1
                x = ModAfter2 + 1

                ' Code of the first second-run row. The reordering below searches for it to find
                ' its pivot.
                Dim LastRoot As Short = 0
                khz = 0
                ' Codes are checked in descending order, so the rows kept are those whose code is
                ' not above ModLast1. For example, ModLast1 = 490 with Brack 16 keeps only "9-12"
                ' (489) and "13-16" (481).
                If 507 <= ModLast1 Then
                    khz = khz + 1
                    LastPosi(khz) = "3RD" : LastPosiT(khz) = 507
                End If
                If 505 <= ModLast1 Then
                    khz = khz + 1
                    LastPosi(khz) = "4TH" : LastPosiT(khz) = 505
                End If
                If 501 <= ModLast1 Then
                    khz = khz + 1
                    LastPosi(khz) = "5-6" : LastPosiT(khz) = 501
                End If
                If 497 <= ModLast1 Then
                    khz = khz + 1
                    LastPosi(khz) = "7-8" : LastPosiT(khz) = 497
                End If
                If 489 <= ModLast1 Then
                    khz = khz + 1
                    LastPosi(khz) = "9-12" : LastPosiT(khz) = 489
                End If
                If 481 <= ModLast1 Then
                    khz = khz + 1
                    LastPosi(khz) = "13-16" : LastPosiT(khz) = 481
                End If
                ' Brack 16 stops at 481. Brack 32 adds 465 and 449, 64 also adds 417 and 385, and
                ' 128 also adds 321 and 257.
                If Brack <> 16 Then
                    If 465 <= ModLast1 Then
                        khz = khz + 1
                        LastPosi(khz) = "17-24" : LastPosiT(khz) = 465
                    End If
                    If 449 <= ModLast1 Then
                        khz = khz + 1
                        LastPosi(khz) = "25-32" : LastPosiT(khz) = 449
                    End If
                    ' GoTo out of the enclosing If is legal in VB. It skips the codes meant only
                    ' for larger sizes.
                    If Brack = 32 Then GoTo SkipFirstR
                    If 417 <= ModLast1 Then
                        khz = khz + 1
                        LastPosi(khz) = "33-48" : LastPosiT(khz) = 417
                    End If
                    If 385 <= ModLast1 Then
                        khz = khz + 1
                        LastPosi(khz) = "49-64" : LastPosiT(khz) = 385
                    End If
                    If Brack = 64 Then GoTo SkipFirstR
                    If 321 <= ModLast1 Then
                        khz = khz + 1
                        LastPosi(khz) = "65-96" : LastPosiT(khz) = 321
                    End If
                    If 257 <= ModLast1 Then
                        khz = khz + 1
                        LastPosi(khz) = "97-128" : LastPosiT(khz) = 257
                    End If
                End If
SkipFirstR:
                Select Case Brack
                    ' The second run starts with a root row whose code is stored in LastRoot and
                    ' FirstRootVisible. ModStartLabNumber is set to that row's index, which
                    ' depends on how many lower rows were kept above.
                    Case 16
                        LastRoot = 225
                        FirstRootVisible = LastRoot
                        khz = khz + 1
                        LastPosi(khz) = "13-16" : LastPosiT(khz) = 225
                        ModStartLabNumber = khz
                        khz = khz + 1
                        ' The narrower label is used when Pool.LoseNextBreak for this code returns
                        ' more than 1, or when ModAfter1 equals this code; otherwise the wider
                        ' label is used. Or does not short-circuit, so LoseNextBreak is called in
                        ' every case.
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(241, False, False) > 1 Or ModAfter1 = 241, "9-12", "5-8") : LastPosiT(khz) = 241

                        ' When ModAfter1 equals this code, an extra row with the wider label and
                        ' code ModLanding1 follows. ModAfter1 holds one value, so each call adds
                        ' at most one such row.
                        If 241 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "5-8" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(249, False, False) > 1 Or ModAfter1 = 249, "5-6", "3-4") : LastPosiT(khz) = 249
                        If 249 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "3-4" : LastPosiT(khz) = ModLanding1
                        End If

                    Case 32
                        LastRoot = 193
                        FirstRootVisible = LastRoot
                        khz = khz + 1
                        ' This preset LastRank is replaced by the dense ranking below, as are the
                        ' presets on 2ND and WINNER.
                        LastPosi(khz) = "25-32" : LastPosiT(khz) = 193 : LastRank(khz) = 11
                        ModStartLabNumber = khz
                        If 193 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "17-32" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(225, False, False) > 1 Or ModAfter1 = 225, "17-24", "9-16") : LastPosiT(khz) = 225
                        If 225 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "9-16" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(241, False, False) > 1 Or ModAfter1 = 241, "9-12", "5-8") : LastPosiT(khz) = 241
                        If 241 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "5-8" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(249, False, False) > 1 Or ModAfter1 = 249, "5-6", "3-4") : LastPosiT(khz) = 249
                        If 249 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "3-4" : LastPosiT(khz) = ModLanding1
                        End If
                    Case 64
                        LastRoot = 129
                        FirstRootVisible = LastRoot
                        khz = khz + 1
                        LastPosi(khz) = "49-64" : LastPosiT(khz) = 129 : LastRank(khz) = 13
                        ModStartLabNumber = khz
                        If 129 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "33-64" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(193, False, False) > 1 Or ModAfter1 = 193, "33-48", "17-32") : LastPosiT(khz) = 193
                        If 193 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "17-32" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(225, False, False) > 1 Or ModAfter1 = 225, "17-24", "9-16") : LastPosiT(khz) = 225
                        If 225 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "9-16" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(241, False, False) > 1 Or ModAfter1 = 241, "9-12", "5-8") : LastPosiT(khz) = 241
                        If 241 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "5-8" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(249, False, False) > 1 Or ModAfter1 = 249, "5-6", "3-4") : LastPosiT(khz) = 249
                        If 249 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "3-4" : LastPosiT(khz) = ModLanding1
                        End If
                    ' Unlike Brack 32 and 64, the root row here has no ModAfter1 check, so extra
                    ' rows can follow only codes 129 to 249.
                    Case 128
                        LastRoot = 1
                        FirstRootVisible = LastRoot
                        khz = khz + 1
                        LastPosi(khz) = "97-128" : LastPosiT(khz) = 1
                        ModStartLabNumber = khz

                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(129, False, False) > 1 Or ModAfter1 = 129, "65-96", "33-64") : LastPosiT(khz) = 129
                        If 129 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "33-64" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(193, False, False) > 1 Or ModAfter1 = 193, "33-48", "17-32") : LastPosiT(khz) = 193
                        If 193 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "17-32" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(225, False, False) > 1 Or ModAfter1 = 225, "17-24", "9-16") : LastPosiT(khz) = 225
                        If 225 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "9-16" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(241, False, False) > 1 Or ModAfter1 = 241, "9-12", "5-8") : LastPosiT(khz) = 241
                        If 241 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "5-8" : LastPosiT(khz) = ModLanding1
                        End If
                        khz = khz + 1
                        LastPosi(khz) = IIf(Pool.LoseNextBreak(249, False, False) > 1 Or ModAfter1 = 249, "5-6", "3-4") : LastPosiT(khz) = 249
                        If 249 = ModAfter1 Then
                            khz = khz + 1
                            LastPosi(khz) = "3-4" : LastPosiT(khz) = ModLanding1
                        End If
                End Select

                ' 2ND and WINNER are always the last two rows of a Tsingle 4 list.
                khz = khz + 1
                LastPosi(khz) = "2ND" : LastPosiT(khz) = 253 : LastRank(khz) = 2
                khz = khz + 1
                LastPosi(khz) = "WINNER" : LastPosiT(khz) = 255 : LastRank(khz) = 1
                ' The largest possible count is 21 (Brack 128: 12 + 1 + 5 + 1 + 2), which exactly
                ' fills the tables.
                ModTopLabQty = khz

                ' GetRank comes from the label. The wider labels also set LastPos to the number of
                ' places they cover: "3-4" gives 2 and "33-64" gives 32. All other rows keep
                ' LastPos 0.
                For I = 1 To ModTopLabQty
                    ' String matching is exact. That is why this branch writes "3RD", "4TH" and
                    ' "2ND" in upper case; a label matching no case keeps GetRank 0.
                    Select Case LastPosi(I)
                        Case "WINNER"
                            GetRank(I) = 1
                        Case "2ND"
                            GetRank(I) = 2
                        Case "3RD"
                            GetRank(I) = 3
                        Case "4TH"
                            GetRank(I) = 4
                        Case "3-4"
                            GetRank(I) = 3
                            LastPos(I) = 2
                        Case "5-6"
                            GetRank(I) = 5
                        Case "7-8"
                            GetRank(I) = 6
                        Case "5-8"
                            GetRank(I) = 5
                            LastPos(I) = 4
                        Case "9-12"
                            GetRank(I) = 7
                        Case "13-16"
                            GetRank(I) = 8
                        Case "9-16"
                            GetRank(I) = 7
                            LastPos(I) = 8
                        Case "17-24"
                            GetRank(I) = 9
                        Case "25-32"
                            GetRank(I) = 10
                        Case "17-32"
                            GetRank(I) = 9
                            LastPos(I) = 16
                        Case "33-48"
                            GetRank(I) = 11
                        Case "49-64"
                            GetRank(I) = 12
                        Case "33-64"
                            GetRank(I) = 11
                            LastPos(I) = 32
                        Case "65-96"
                            GetRank(I) = 13
                        Case "97-128"
                            GetRank(I) = 14
                    End Select

                Next I

                ' The sort key is the leading number of the label: "17-24" gives 17 and "3RD"
                ' gives 3. WINNER is set to 1 directly because Val of text with no leading digit
                ' returns 0.
                Dim LastRank2(21) As Short
                For I = 1 To ModTopLabQty
                    LastRank2(I) = IIf(LastPosi(I) = "WINNER", 1, Val(LastPosi(I)))
                Next I

                ' This is a selection pass that gives dense ranks. Each outer pass takes the
                ' smallest unmarked key, lowest index first on ties, and marks it 9999. y rises
                ' only when the key differs from the one before. For example, keys 13, 9, 5, 5, 2,
                ' 1 become ranks 5, 4, 3, 3, 2, 1. d starts at 0, so the first pick always gets
                ' rank 1.
                Dim min As Short = 1000
                Dim u As Short = 0
                Dim y As Short = 0
                Dim d As Short = 0
                For I = 1 To ModTopLabQty
                    min = 1000
                    For x2 = 1 To ModTopLabQty
                        If LastRank2(x2) = 9999 Then GoTo SkipThisPositionInArray
                        If LastRank2(x2) < min Then
                            min = LastRank2(x2)
                            u = x2
                        End If
SkipThisPositionInArray:
                    Next x2
                    If min <> d Then
                        y = y + 1
                    End If
                    d = min
                    ' Every row is picked exactly once, so this overwrites every LastRank up to
                    ' ModTopLabQty.
                    LastRank(u) = y
                    LastRank2(u) = 9999
                Next I

                Dim lt As Short = 0
                Dim sx As Short = 0
                Dim lt0 As Short = 0
                Dim lt4 As Short = 0
                ' The first row carrying LastRoot is the root row, because the lower-run codes are
                ' all 257 or higher. If no row matches, sx and lt0 stay 0 and the rows are copied
                ' in list order.
                For I = 1 To ModTopLabQty
                    If LastPosiT(I) = LastRoot Then
                        lt4 = I
                        lt = lt + 1
                        RakCol(lt, 1) = LastPosiT(lt4) : sx = I : lt0 = I
                        Exit For
                    End If
                Next I

                ' After the root, the order repeats one row forward from the root and two rows
                ' backward from it until row 1 is used. For example, root at 5 with 10 rows gives
                ' the order 5, 6, 4, 3, 7, 2, 1, 8, 9, 10.
                If lt0 > 1 Then
                Do
                    sx = sx + 1
                    lt = lt + 1
                    RakCol(lt, 1) = LastPosiT(sx)
                    lt0 = lt0 - 1
                    lt = lt + 1
                    RakCol(lt, 1) = LastPosiT(lt0)
                    ' This exits mid-pass when an odd number of lower rows remains, so row 1 is
                    ' never written twice.
                    If lt0 = 1 Then Exit Do
                    lt0 = lt0 - 1
                    lt = lt + 1
                    RakCol(lt, 1) = LastPosiT(lt0)
                Loop Until lt0 = 1
                End If
                ' The rows after the last forward pick are appended in list order.
                sx = sx + 1
                For I = sx To ModTopLabQty
                    lt = lt + 1
                    RakCol(lt, 1) = LastPosiT(I)
                Next I
                For I = 1 To ModTopLabQty
                    ' A code equal to ModLanding1 takes ModLanding2 and skips the BrackTop lookup.
                    ' This covers the extra rows added above.
                    If RakCol(I, 1) = ModLanding1 Then
                        RakCol(I, 2) = ModLanding2
                        GoTo SkipThis21
                    End If
                    ' Only the first 20 BrackTop rows are searched, and the first match wins. If
                    ' nothing matches, column 2 stays 0.
                    For lt = 1 To 20
                        If RakCol(I, 1) = BrackTop(lt, 1) Then
                            RakCol(I, 2) = BrackTop(lt, 2)
                            Exit For
                        End If
                    Next lt
SkipThis21:
                Next I
        End Select

        Select Case FromWho
            Case 1
                ' All 21 slots are copied, so rows beyond the list overwrite older live values
                ' with blanks and zeros.
                For I = 1 To 21
                    RankPosX(I) = LastRank(I)
                    DBLRankMOD(I) = LastPos(I)
                    GetRankMOD(I) = GetRank(I)
                    PosiHEAD(I) = LastPosiHead(I)
                    PosiMOD(I) = LastPosi(I)
                    PosiMODT(I) = LastPosiT(I)
                Next I
                For I = 1 To 24
                    For x2 = 1 To 2
                        RackPrio(I, x2) = RakCol(I, x2)
                    Next x2
                Next I
                ' x is ModAfter2 + 1 for Tsingle 4 and 0 otherwise.
                FirstRootPast493 = x
                SinglePosTOP = sq2

            ' The history copy leaves RackPrio, PosiHEAD and SinglePosTOP untouched.
            Case 2
                For I = 1 To 21
                    HistRankPosX(I) = LastRank(I)
                    HistDBLRankMOD(I) = LastPos(I)
                    HistGetRankMOD(I) = GetRank(I)
                    HistPosiMOD(I) = LastPosi(I)
                    HistPosiMODT(I) = LastPosiT(I)
                    ' This is inside the loop, so it is assigned 21 times with the same value.
                    HistFirstRootPast493 = x
                Next I
        End Select
        Exit Sub
errHand:
        ' In history mode, the first error sets HistoryFail and ends the sub. The remaining steps
        ' are skipped, and arrays already being copied may be left partly written.
        If FromHistory Then
            HistoryFail = True
        Else
            ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
            ' Resume Next continues with the statement after the one that failed. Tables may
            ' therefore be incomplete and still be published.
            Resume Next
        End If

    End Sub

End Module
