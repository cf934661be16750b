' Builds and prints the loser and winner labels ("L to A1", "A1", "Winner to W1", "W1") placed
' beside boxes on a printed chart, and defines a small name/ID item class. SetBlankRank fills the
' module arrays NewBlankRankVis and NewBlankRankTxt, and BlankRankPrt later draws from them, so
' SetBlankRank must run before a blank chart is printed. RankBreak is the drawing entry point:
' while Pool.TourON() or Pool.TourSim() is true it reads text and visibility from Pool.NewRank,
' otherwise it falls back to BlankRankPrt. Positions come from PosXY, where second index 1 is a
' box's x and 2 its y. PrintFormat draws one header line in one of three placements.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.IO.Ports


Partial Module Module2
    ''' <summary>
    ''' Labels odd slots in up to five loser blocks (129-191, 193-223, 225-239, 241-247, 249-251),
    ''' each gated by MODcutoff, then labels the winner slots. TheBK 64 skips the first block, 32
    ''' the first two, 16 the first three; the letter goes to whichever block runs first.
    ''' </summary>
    Public Sub SetBlankRank(ByVal TheBK As Short)
        ' to hide or show columns
        On Error GoTo ErrorTrap

        Dim X As Short

        ' Cleared first so labels from an earlier call don't survive when fewer blocks qualify
        ' this time.
        Array.Clear(NewBlankRankVis, 0, NewBlankRankVis.Length)
        Array.Clear(NewBlankRankTxt, 0, NewBlankRankTxt.Length)

        ' Index 0 is never set; TheNum is incremented before each block, so the first block that
        ' runs uses "A".
        Dim TheAlfa(5) As Char
        TheAlfa(1) = "A"
        TheAlfa(2) = "B"
        TheAlfa(3) = "C"
        TheAlfa(4) = "D"
        TheAlfa(5) = "E"

        ' ThePos restarts at 1 in each block; it is a String, and += 1 works through the implicit
        ' numeric conversion that Option Strict Off allows.
        Dim ThePos As String
        Dim TheNum As Short : TheNum = 0

        ' Example: TheBK = 32 and MODcutoff = 241 skip the first two blocks, so slots 225-239
        ' become A1-A8 and slots 241-247 become B1-B4.
        If TheBK <> 64 AndAlso TheBK <> 32 AndAlso TheBK <> 16 Then
            If MODcutoff >= 129 Then
                ThePos = 1
                TheNum += 1
                ' 32 odd slots; slot X gets "L to A" plus its position and the slot Losenext
                ' returns for X gets the matching "A" plus position, so X = 129 gives "L to
                ' A1"/"A1" and X = 191 gives "L to A32"/"A32".
                For X = 129 To 192 Step 2
                    NewBlankRankVis(X) = True
                    NewBlankRankTxt(X) = "L to " & TheAlfa(TheNum) & ThePos
                    NewBlankRankVis(Pool.Losenext(X, False, False, False, False)) = True
                    NewBlankRankTxt(Pool.Losenext(X, False, False, False, False)) = TheAlfa(TheNum) & ThePos
                    ThePos += 1
                Next
            End If
        End If
        If TheBK <> 32 AndAlso TheBK <> 16 Then
            If MODcutoff >= 193 Then
                ThePos = 1
                TheNum += 1
                For X = 193 To 224 Step 2
                    NewBlankRankVis(X) = True
                    NewBlankRankTxt(X) = "L to " & TheAlfa(TheNum) & ThePos
                    NewBlankRankVis(Pool.Losenext(X, False, False, False, False)) = True
                    NewBlankRankTxt(Pool.Losenext(X, False, False, False, False)) = TheAlfa(TheNum) & ThePos
                    ThePos += 1
                Next
            End If
        End If
        If TheBK <> 16 Then
            If MODcutoff >= 225 Then
                ThePos = 1
                TheNum += 1
                For X = 225 To 240 Step 2
                    NewBlankRankVis(X) = True
                    NewBlankRankTxt(X) = "L to " & TheAlfa(TheNum) & ThePos
                    NewBlankRankVis(Pool.Losenext(X, False, False, False, False)) = True
                    NewBlankRankTxt(Pool.Losenext(X, False, False, False, False)) = TheAlfa(TheNum) & ThePos
                    ThePos += 1
                Next
            End If
        End If
        If MODcutoff >= 241 Then
            ThePos = 1
            TheNum += 1
            For X = 241 To 248 Step 2
                NewBlankRankVis(X) = True
                NewBlankRankTxt(X) = "L to " & TheAlfa(TheNum) & ThePos
                NewBlankRankVis(Pool.Losenext(X, False, False, False, False)) = True
                NewBlankRankTxt(Pool.Losenext(X, False, False, False, False)) = TheAlfa(TheNum) & ThePos
                ThePos += 1
            Next
            ' Nested, so slots 249-251 are only labelled when the 241 block also ran.
            If MODcutoff >= 249 Then
                ThePos = 1
                TheNum += 1
                For X = 249 To 252 Step 2
                    NewBlankRankVis(X) = True
                    NewBlankRankTxt(X) = "L to " & TheAlfa(TheNum) & ThePos
                    NewBlankRankVis(Pool.Losenext(X, False, False, False, False)) = True
                    NewBlankRankTxt(Pool.Losenext(X, False, False, False, False)) = TheAlfa(TheNum) & ThePos
                    ThePos += 1
                Next
            End If

        End If


        ThePos = 1
        ' Winner labels ignore TheBK and MODcutoff: each odd X from MODLast1 to MODLast2 shows
        ' "Winner" over "to Wn", and the slot WinNext returns shows "Wn".
        For X = MODLast1 To MODLast2 Step 2
            NewBlankRankVis(X) = True
            NewBlankRankTxt(X) = "Winner" & vbCrLf & "to W" & ThePos
            NewBlankRankVis(Pool.WinNext(X, False)) = True
            NewBlankRankTxt(Pool.WinNext(X, False)) = "W" & ThePos
            ThePos += 1
        Next

        Exit Sub
' Reports the error number with this method's name; Resume Next then continues after the failing
' statement, so a bad index loses only that one assignment.
ErrorTrap:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub
    ''' <summary>
    ''' Draws the labels prepared by SetBlankRank for every visible odd slot from 129 to MODLast2.
    ''' </summary>
    Private Sub BlankRankPrt(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Does actual draw routine
        On Error GoTo ErrorTrap
        Dim Xstart, Xnext As Short
        Dim cramp As Boolean = False
        Dim Y As Short = 0

        ' Print nodes in rank
        For A1 As Integer = 129 To MODLast2 Step 2
            If NewBlankRankVis(A1) Then
                ' Select Case takes the first matching branch, so the MODLast1 To MODLast2 branch
                ' only handles slots above 255.
                Select Case A1
                    Case Is <= 255
                        Xstart = Pool.WinNextBreak(A1, True)
                        Xnext = Pool.LoseNextBreak(A1, True, False)
                        cramp = False
                        ' A nonzero remainder counts as True here, so an odd Xstart is compared
                        ' with the slot after it and an even one with the slot before; a vertical
                        ' gap above twice BRHeight plus 5 shifts the text right by Bcramp.
                        If Xstart Mod 2 Then
                            If PosXY(Xstart + 1, 2) - PosXY(Xstart, 2) > (BRHeight * 2) + 5 Then
                                cramp = True
                            End If
                        Else
                            If PosXY(Xstart, 2) - PosXY(Xstart - 1, 2) > (BRHeight * 2) + 5 Then
                                cramp = True
                            End If
                        End If

                        ' name of node to left top side
                        If cramp = True Then
                            e.Graphics.DrawString(NewBlankRankTxt(A1), FontA6, Brushes.Black, PosXY(Xstart, 1) + 2 + Bcramp, PosXY(Xstart, 2) - 10)
                        Else
                            e.Graphics.DrawString(NewBlankRankTxt(A1), FontA6, Brushes.Black, PosXY(Xstart, 1) + 2, PosXY(Xstart, 2) - 10)
                        End If
                        ' Puts the label text at the box's half-height, less 5, beside the right
                        ' edge of the Xnext box.
                        Y = PosXY(Xnext, 2) + (BRHeight / 2) - 5

                        e.Graphics.DrawString(NewBlankRankTxt(Xnext), FontA6, Brushes.Black, PosXY(Xnext, 1) + BRwidth + 2, Y)
                    ' Winner label goes 35 left of its own box at the height RTPLmidTop gives; the
                    ' WinNextBreak target's label goes 20 left of that box.
                    Case MODLast1 To MODLast2
                        Xstart = Pool.WinNextBreak(A1, True)
                        e.Graphics.DrawString(NewBlankRankTxt(A1), FontA6, Brushes.Black, PosXY(A1, 1) - 35, RTPLmidTop(15, A1))
                        Y = PosXY(Xstart, 2) + (BRHeight / 2) - 5
                        e.Graphics.DrawString(NewBlankRankTxt(Xstart), FontA6, Brushes.Black, PosXY(Xstart, 1) - 20, Y)
                End Select
            End If
        Next

        Exit Sub
ErrorTrap:
        ErrorNotice(Err.Number, Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub
    ''' <summary>
    ''' Same geometry as BlankRankPrt but with Pool.NewRank as the text source, so layout changes
    ''' must be made in both; unlike BlankRankPrt it has no error trap.
    ''' </summary>
    Private Sub RankBreak(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Does actual draw routine
        If Pool.TourON() Or Pool.TourSim() Then
            Dim Xstart, Xnext As Short
            Dim cramp As Boolean = False
            Dim Y As Short = 0

            ' Print nodes in rank
            For A1 As Integer = 129 To MODLast2 Step 2
                If Pool.NewRank(A1).Visible Then
                    Select Case A1
                        Case Is <= 255
                            Xstart = Pool.WinNextBreak(A1, True)
                            Xnext = Pool.LoseNextBreak(A1, True, False)
                            cramp = False
                            If Xstart Mod 2 Then
                                If PosXY(Xstart + 1, 2) - PosXY(Xstart, 2) > (BRHeight * 2) + 5 Then
                                    cramp = True
                                End If
                            Else
                                If PosXY(Xstart, 2) - PosXY(Xstart - 1, 2) > (BRHeight * 2) + 5 Then
                                    cramp = True
                                End If
                            End If

                            ' name of node to left top side
                            If cramp = True Then
                                e.Graphics.DrawString(Pool.NewRank(A1).Text, FontA6, Brushes.Black, PosXY(Xstart, 1) + 2 + Bcramp, PosXY(Xstart, 2) - 10)
                            Else
                                e.Graphics.DrawString(Pool.NewRank(A1).Text, FontA6, Brushes.Black, PosXY(Xstart, 1) + 2, PosXY(Xstart, 2) - 10)
                            End If
                            Y = PosXY(Xnext, 2) + (BRHeight / 2) - 5

                            e.Graphics.DrawString(Pool.NewRank(Xnext).Text, FontA6, Brushes.Black, PosXY(Xnext, 1) + BRwidth + 2, Y)
                        Case MODLast1 To MODLast2
                            Xstart = Pool.WinNextBreak(A1, True)
                            e.Graphics.DrawString(Pool.NewRank(A1).Text, FontA6, Brushes.Black, PosXY(A1, 1) - 35, RTPLmidTop(15, A1))

                            Y = PosXY(Xstart, 2) + (BRHeight / 2) - 5
                            e.Graphics.DrawString(Pool.NewRank(Xstart).Text, FontA6, Brushes.Black, PosXY(Xstart, 1) - 20, Y)
                    End Select
                End If
            Next
        Else
            ' Outside a running or simulated tour, draws the prepared blank labels instead.
            BlankRankPrt(e)
        End If

    End Sub
    ''' <summary>
    ''' Centres an item of height NRHeight in the gap between the bottom of box X1 and the top of
    ''' box X1 + 1: with tops 100 and 201, BRHeight 20 and NRHeight 15, the result is 120 + (201 -
    ''' 100 - 20 - 15) / 2 = 153.
    ''' </summary>
    Private Function RTPLmidTop(ByVal NRHeight As Short, ByVal X1 As Short) As Short
        'return y2
        RTPLmidTop = PosXY(X1, 2) + BRHeight + ((PosXY(X1 + 1, 2) - PosXY(X1, 2) - BRHeight - NRHeight) / 2)
    End Function
    ''' <summary>
    ''' Draws TheFormat in a 25-high band at the top margin, overwriting the shared strFormat
    ''' alignment and rectRoot on every call.
    ''' </summary>
    Private Sub PrintFormat(ByVal TheFormat As String, ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional ByVal PushRight As Boolean = False, Optional ByVal Pushleft As Boolean = False)
        ' Allows us to define how to make the string, then just call it

        Dim WageBase As Short
        ' half width of page
        WageBase = (e.MarginBounds.Right - e.MarginBounds.Left) / 2

        ' PushRight is tested first, so it wins when both flags are set.
        If PushRight = True Then
            strFormat.Alignment = StringAlignment.Near
            ' The x is half the margin width plus 20, counted from the page origin rather than the
            ' left margin.
            rectRoot = New RectangleF(WageBase + 20, e.MarginBounds.Top, e.MarginBounds.Right, 25)
            e.Graphics.DrawString(TheFormat, FontSM6, Brushes.Black, rectRoot, strFormat)
        Else
            If Pushleft = True Then
                strFormat.Alignment = StringAlignment.Near
                rectRoot = New RectangleF(e.MarginBounds.Left + 10, e.MarginBounds.Top, e.MarginBounds.Right, 25)
                e.Graphics.DrawString(TheFormat, FontSM6, Brushes.Black, rectRoot, strFormat)
            Else
                strFormat.Alignment = StringAlignment.Center
                rectRoot = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Right, 25)
                e.Graphics.DrawString(TheFormat, FontSM6, Brushes.Black, rectRoot, strFormat)
            End If
        End If

    End Sub
End Module
''' <summary>
''' Pairs a display name with a string ID kept in ItemData.
''' </summary>
Public Class Mylist
    Private sName As String = ""
    ''' <summary>
    ''' Declared String, so the 0 is stored as "0"; the parameterless constructor leaves Name empty
    ''' and ItemData "0".
    ''' </summary>
    Private iID As String = 0

    Public Sub New()

    End Sub
    Public Sub New(ByVal Name As String, ByVal ID As String)
        sName = Name
        iID = ID
    End Sub

    Public Property Name() As String
        Get
            Return sName
        End Get
        Set(ByVal Value As String)
            sName = Value
        End Set
    End Property

    Public Property ItemData() As String
        Get
            Return iID
        End Get
        Set(ByVal Value As String)
            iID = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the name is returned, so wherever the object is shown as text the name appears and
    ''' ItemData stays hidden.
    ''' </summary>
    Overrides Function ToString() As String

        Return sName

    End Function

End Class
