' Draws bracket annotations on a print page: MatchTime writes each visible pair's play time
' between the pair's two slots, and AddSequence writes a seed number at a given point. Both read
' shared layout values such as PosXY and BRHeight.
Imports System.Drawing.Printing
Imports FluentFTP

Partial Module Module2

    Private Sub MatchTime(e As PrintPageEventArgs, Optional DoSmallTime As Boolean = False)
        Dim im As Integer, FontT As Font
        ' Bk of 128 selects the smaller time font.
        If Bk = 128 Then
            FontT = FontTimeSM
        Else
            FontT = FontTime
        End If
        ' Slots are taken in pairs (im, im+1), and the text's y is the middle of the gap between
        ' the bottom of im and the top of im+1, minus 4. For example, tops at 100 and 180 with
        ' BRHeight 20 give 180 - 30 - 4 = 146.
        For im = FirstRootVisible To MODLast2 Step 2
            If Pool.PlayTime(im).Visible Then
                If im = 255 Then
                    ' Slot 255 measures its gap against slot 509 rather than 256.
                    e.Graphics.DrawString(Pool.PlayTime(im).Text, FontT, Brushes.Black, CSng(PosXY(im, 1) + 2), CSng(PosXY(509, 2) - (PosXY(509, 2) - (PosXY(im, 2) + BRHeight)) / 2 - 3))
                ElseIf im = 253 Or im = 254 Then
                    e.Graphics.DrawString(Pool.PlayTime(im).Text, FontT, Brushes.Black, CSng(PosXY(im, 1) + 1), CSng(PosXY(im + 1, 2) - (PosXY(im + 1, 2) - (PosXY(im, 2) + BRHeight)) / 2 - 4 - BRHeight))
                ElseIf (PosXY(im + 1, 2) - PosXY(im, 2)) > (BRHeight * 2 + 5) Then
                    If im < 257 Or (im >= MODLanding1 And im <= MODLanding2) Then 'Damn cramp
                        e.Graphics.DrawString(Pool.PlayTime(im).Text, FontT, Brushes.Black, CSng(PosXY(im, 1) - Bcramp), CSng(PosXY(im + 1, 2) - ((PosXY(im + 1, 2) - (PosXY(im, 2) + BRHeight)) / 2) - 4))
                    Else
                        ' Outside slots below 257 and the landing range, the text is raised by one
                        ' slot height.
                        e.Graphics.DrawString(Pool.PlayTime(im).Text, FontT, Brushes.Black, CSng(PosXY(im, 1)), CSng(PosXY(im + 1, 2) - ((PosXY(im + 1, 2) - (PosXY(im, 2) + BRHeight)) / 2) - 4 - BRHeight))
                    End If
                Else
                    e.Graphics.DrawString(Pool.PlayTime(im).Text, FontT, Brushes.Black, CSng(PosXY(im, 1) + 1), CSng(PosXY(im + 1, 2) - ((PosXY(im + 1, 2) - (PosXY(im, 2) + BRHeight)) / 2) - 4))
                End If
            End If
        Next
    End Sub
    Public Sub AddSequence(e As PrintPageEventArgs, Index As Short, PAl As Short, PX As Short, MyStep As Short, offSet As Short)
        ' Seeds are drawn only when chkNoSeed is unchecked and the first root slot's text is
        ' empty.
        If Not (frmPrint.chkNoSeed.Checked Or Pool.PlayRoot(1).Text <> "") Then
            Dim ic As Short, cSq As Short
            cSq = 0
            ' Index becomes a 1-based position in the sequence 1, 1+MyStep, and so on. With MyStep
            ' 2 and Index = offSet + 2, the position is 3, so ic = 5.
            Index = Index - offSet + 1
            For ic = 1 To 128 Step MyStep
                cSq += 1
                If cSq = Index Then
                    Dim i As Short = 1
                    ' The seed drawn is the first i in 1..128 whose StartList entry equals ic. If
                    ' none matches, nothing is drawn.
                    Do
                        If StartList(i) = ic Then
                            e.Graphics.DrawString(i.ToString, FontA5, Brushes.Black, PAl, PX)
                            Exit Do
                        End If
                        i += 1
                    Loop Until i > 128
                End If
            Next ic
        End If
    End Sub
End Module
