' Shows the tournament's players in a four-column name grid and lays out the players not excluded
' by Tour.Tspin as round-robin pairings, one matched pair per row with a green line between them.
' On load the form sizes itself to Pool, picks its background through Enjoy, builds 128 bullet
' labels, 128 name labels and 64 line labels once in LoadBul, fills the grid and calls cmdNew.
' cmdNew gathers the included players into Spin, sizes Wheel to an odd number of slots and calls
' Render, which places the bullets and lines and names the first round through GoRoundRobin. Each
' Spin click calls GoRoundRobin again to shift the names one slot. Toggling a player from the name
' menu flips Tspin and rebuilds everything through cmdNew.
Option Strict Off
Option Explicit On
Imports System.drawing
Imports System.windows.forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Graphics
Imports System.Math

Friend Class frmRoundRobin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into Spin of the player GoRoundRobin writes into lblBul(1); Render resets it to 1, and
    ''' each GoRoundRobin call leaves it one past where it began.
    ''' </summary>
    Dim GoRound As Short
    Dim HornCount As Short
    ''' <summary>
    ''' Declared empty and grown by ReDim Preserve in LoadBul to 0..128 (0..64 for lblLine); slot 0
    ''' stays Nothing and every loop starts at 1, matching the Tag values and player numbers.
    ''' </summary>
    Dim lblBul(-1) As Label
    Dim lblName(-1) As Label
    Dim lblLine(-1) As Label
    ''' <summary>
    ''' Number of the name label last pressed, set by lblNameD_MouseDown so that mnuName_Click,
    ''' raised afterwards from that label's context menu, knows which player to toggle.
    ''' </summary>
    Dim Lindex As Short
    ''' <summary>
    ''' Count of players cmdNew puts into Spin; Spin(1..CS) holds, in ascending order, the player
    ''' numbers whose Tspin is False.
    ''' </summary>
    Dim CS As Short
    ''' <summary>
    ''' Row height of the name grid: the picWindow height less 32, split over 32 rows; the Load
    ''' handler sets it before LoadBul reads it.
    ''' </summary>
    Dim NameH As Short
    Dim Spin(128) As Short
    Dim CenterOff As Double
    Dim RADIUS, INRADIUS As Short
    ''' <summary>
    ''' Degrees between wheel slots, 360 / UBound(Wheel); CenterOff is half of it.
    ''' </summary>
    Dim OffsetAngle As Double
    Dim Delay As Single
    Dim Speed As Double
    Dim WinW, WinH As Integer
    Dim objRandom As New Random(DateTime.Now.Ticks Mod Integer.MaxValue)
    Private Structure WheelInfo
        Dim Angle As Double
        Dim Color As Integer
        Dim Kind As String
    End Structure
    ''' <summary>
    ''' Only slots 1..UBound(Wheel) are used; element 0 is never touched.
    ''' </summary>
    Dim Wheel() As WheelInfo
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Creates the pooled labels once for the life of the form. Bullets start hidden and report
    ''' their index when pressed. Names start visible with PopMenu1 as their context menu. Lines are
    ''' 2-pixel green bars that Render stretches. Each Tag holds the array index, which the
    ''' MouseDown handlers read back.
    ''' </summary>
    Private Sub LoadBul()

        On Error GoTo L0
        ReDim Preserve lblBul(128)
        Dim I As Integer
        For I = 1 To 128
            lblBul(I) = New Label
            With lblBul(I)
                .Name = "lblBul"
                .Text = "Testing"
                .BackColor = Color.White
                .BorderStyle = BorderStyle.FixedSingle
                .Parent = picWindow
                .Width = 70
                .Font = FontA7
                .Height = 11
                .TextAlign = ContentAlignment.TopCenter
                .ForeColor = Color.Black
                .Visible = False
                .Tag = I
            End With
            AddHandler lblBul(I).MouseDown, AddressOf lblBulD_MouseDown

            picWindow.Controls.Add(lblBul(I))
        Next I
        ReDim Preserve lblName(128)

        For I = 1 To 128
            lblName(I) = New Label
            With lblName(I)
                .Name = "lblName"
                .Text = ""
                .ContextMenuStrip = PopMenu1
                .Parent = picWindow
                .Width = 90
                .Font = FontA7
                .Height = NameH

                .TextAlign = ContentAlignment.MiddleLeft
                .BackColor = Color.Gray
                .ForeColor = Color.White
                .Visible = True
                .Tag = I
            End With
            AddHandler lblName(I).MouseDown, AddressOf lblNameD_MouseDown

            picWindow.Controls.Add(lblName(I))

        Next I
        ReDim Preserve lblLine(64)
        For I = 1 To 64
            lblLine(I) = New Label
            With lblLine(I)
                .Name = "lblLine"
                .Text = ""
                .Parent = picWindow
                .Height = 2
                .Width = 2
                .BackColor = Color.LimeGreen
                .Visible = False
                .Tag = I
            End With

            picWindow.Controls.Add(lblLine(I))
        Next I
        Exit Sub
' After the notice, Resume Next carries on with the statement after the failing one, so the
' remaining labels are still built.
L0:     ErrorNotice(Err.Number, "LoadBull")
        Resume Next
    End Sub

    ''' <summary>
    ''' Rebuilds the pairing from scratch at load and after every toggle, scanning players 1..Player
    ''' only.
    ''' </summary>
    Private Sub cmdNew()
        cmdSpin.Enabled = False
        Application.DoEvents()
        CS = 0
        Dim I As System.Int16
        For I = 1 To Player
            If Tour.Tspin(I) = False Then
                CS = CS + 1
                Spin(CS) = I
            End If
        Next I

        ' With every player excluded there is nothing to pair, so the buttons are centred
        ' vertically in the space left of the name grid and Spin stays disabled.
        If CS = 0 Then
            cmdSpin.Left = (lblName(1).Left - cmdSpin.Width) / 2
            cmdClose.Left = cmdSpin.Left
            cmdSpin.Top = (Me.Height - cmdSpin.Height) / 2 - cmdSpin.Height
            cmdClose.Top = cmdSpin.Top + cmdSpin.Height + 10
            cmdSpin.Enabled = False
            cmdClose.Visible = True
            Exit Sub
        Else
            cmdClose.Visible = True
            cmdSpin.Visible = True
        End If
        Dim Pi As System.Int16
        ' All 128 bullets and 64 lines are hidden and the panel is refreshed, so a smaller wheel
        ' leaves no labels from the previous layout; Render then shows only the ones it positions.
        picWindow.Visible = False
        Application.DoEvents()

        For Pi = 1 To 128
            lblBul(Pi).Visible = False
            If Pi <= 64 Then lblLine(Pi).Visible = False
        Next Pi
        picWindow.Refresh()
        picWindow.Visible = True
        Application.DoEvents()
        Dim Index As Integer
        Index = 4
        'UPGRADE_WARNING: Lower bound of array Wheel was changed from 1 to 0.
        If CS Mod 2 = 1 Then
            ' With an odd count, all CS players go on the wheel and the centre label is the bye.
            ' With an even count, CS-1 go on the wheel and the centre shows TPlayName(Spin(CS)). Either
            ' way UBound(Wheel) ends up odd.
            ReDim Wheel(CS)
            labCenter.Text = "Bye"
        Else
            ReDim Wheel(CS - 1)
            labCenter.Text = Tour.TPlayName(Spin(CS))
        End If
        ' Example: 6 included players give 5 slots, so OffsetAngle is 72 and CenterOff is 36.
        OffsetAngle = 360 / UBound(Wheel)
        CenterOff = OffsetAngle / 2
        Dim I12 As System.Int16
        For I12 = 1 To UBound(Wheel)
            ' Works out to 90 + (I12 - 1.5) * OffsetAngle; with 72° per slot, slot 2 gets 126°,
            ' and Render adds CenterOff, placing it at 162°, left of centre.
            Wheel(I12).Angle = I12 * OffsetAngle + CenterOff + 90 - OffsetAngle * 2
            Wheel(I12).Kind = CStr(Spin(I12))
        Next I12
        WinH = picWindow.ClientRectangle.Height
        WinW = WinH
        Render()
        cmdSpin.Enabled = True
        cmdClose.Enabled = True
    End Sub

    Private Sub frmWheel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub
    ''' <summary>
    ''' Applies background choice MyPic. Image choices tile one of Pool's pictures, 7 gives plain
    ''' black, and 8 to 11 clear the image and set PaintIt so picWindow_Paint draws a gradient. A
    ''' value with no case leaves the background as it was but still refreshes.
    ''' </summary>
    Public Sub Enjoy(ByRef MyPic As Short)
        On Error GoTo L0
        Select Case MyPic
            Case 0
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack0.Image
            Case 1
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack1.Image
            Case 2
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack2.Image
            Case 3
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack3.Image
            Case 4
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack4.Image
            Case 5
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack5.Image
            Case 6
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack6.Image
            Case 7
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.None
                picWindow.BackgroundImage = Nothing
                picWindow.BackColor = Color.Black
            Case 8 To 11
                PaintIt = True
                picWindow.BackgroundImage = Nothing
            Case 12
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack7.Image
            Case 13
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack8.Image
            Case 14
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack9.Image
            Case 15
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack10.Image
            Case 16
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack11.Image
            Case 17
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack12.Image
            Case 18
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack13.Image
            Case 19
                PaintIt = False
                picWindow.BackgroundImageLayout = ImageLayout.Tile
                picWindow.BackgroundImage = Pool.picBack14.Image
        End Select
        picWindow.Refresh()
        Exit Sub
L0:     ErrorNotice(Err.Number, "EnjoyWheel")
        Resume Next
    End Sub

    ''' <summary>
    ''' Sizes the form over Pool and fills picWindow except a 25-pixel strip at the bottom. NameH
    ''' must be set before LoadBul, and the name grid must be laid out before cmdNew, because Render
    ''' measures the wheel area from lblName(1).Left.
    ''' </summary>
    Private Sub frmWheel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Me.Top = 0
        Me.Width = Pool.Width
        Me.Height = Pool.Height
        Me.Left = Pool.Left
        Me.Top = Pool.Top

        Me.Icon = Pool.Icon
        Me.Text = GameName & " / Spinning Wheel"


        Enjoy(Setting.BackCol)
        picWindow.Top = 0
        picWindow.Left = 0
        picWindow.Height = Me.ClientRectangle.Height - 25

        picWindow.Width = Me.Width

        picWindow.Left = 0
        Dim LX, LY, I, MM As System.Int16
        ' Leaves room at the right edge for four 90-pixel name columns (4 × 90 = 360) plus a
        ' 12-pixel margin.
        LX = picWindow.Width - 360 - 12
        LY = 1
        NameH = (Fix((picWindow.Height - 32) / 32))
        LoadBul()
        ' When no player count is set yet, it becomes the number of the 128 slots whose Tsex is
        ' above zero.
        If Player = 0 Then
            CountReg = 0
            Dim I1 As Integer
            For I1 = 1 To 128
                If Tour.Tsex(I1) > 0 Then CountReg = CountReg + 1
            Next I1
            Player = CountReg
        End If
        ' After every 32nd label the row returns to the top and the column moves right by 91
        ' pixels. Slots past Player are greyed and disabled; the red for Tspin is applied after
        ' the grey, so it wins.
        For I = 1 To 128
            lblName(I).Left = LX
            lblName(I).Top = LY
            If I <= Player Then lblName(I).Text = CStr(I) & "- " & Tour.TPlayName(I)
            If I > Player Then lblName(I).BackColor = Color.DarkGray

            If Tour.Tspin(I) = True Then lblName(I).BackColor = Color.Red
            lblName(I).Visible = True
            If I > Player Then lblName(I).Enabled = False
            If I Mod 32 = 0 Then
                LY = 1
                LX = LX + 90 + 1
            Else
                LY = LY + NameH + 1
            End If
        Next I
        cmdNew()
        Exit Sub
L0:     ErrorNotice(Err.Number, "WheelLoad")
        Resume Next
    End Sub

    ''' <summary>
    ''' Saves the tournament on close, but only while Pool.PicSim is hidden.
    ''' </summary>
    Private Sub frmWheel_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Pool.PicSim.Visible = False Then Pool.SaveTour()
    End Sub

    Private Sub lblBulD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim U As String
        Dim Ui As System.Int16
        ' The Tag set in LoadBul is the label's index; Val turns it back into a number.
        U = CType(sender, Label).Tag
        Ui = Microsoft.VisualBasic.Val(U)
        RC = MsgBox(Ui)

    End Sub
    Private Sub lblNameD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim U As String
        Dim Ui As System.Int16
        U = CType(sender, Label).Tag
        Ui = Microsoft.VisualBasic.Val(U)
        Lindex = Ui

    End Sub
    ''' <summary>
    ''' Lays out the current Wheel in the area left of the name grid, for the odd slot count that
    ''' cmdNew gives. Slots 2..UBound(Wheel) form (UBound - 1) / 2 rows, each holding slot k on the
    ''' left and slot UBound + 2 - k on the right. With 5 slots, 2 faces 5 and 3 faces 4. Slot 1
    ''' sits above labCenter, pairing it with the bye or the held-back player.
    ''' </summary>
    Private Sub Render()
        On Error GoTo L0
        Dim I12 As System.Int16
        Dim wtf As Double
        WinH = picWindow.Height - 25
        WinW = lblName(1).Left - 20

        Dim RadW, PosY As System.Int16
        RadW = WinW / 2
        PosY = WinH / 2
        ' The layout square takes the smaller of the two sides, while RadW, the horizontal centre,
        ' keeps half of the full width.
        If WinH > WinW Then
            WinH = WinW
        Else
            WinW = WinH
        End If
        RADIUS = WinW / 2.5
        INRADIUS = RADIUS - 30
        ' VV is the number of rows and MC the height of each; with 5 slots VV is 2 and each row is
        ' WinH / 2 tall.
        Dim VV As Double = (UBound(Wheel) - 1) / 2
        Dim MC As Double = WinH / VV
        Dim X, Y As Single
        Dim DisX As Short
        Dim I, VMax As Short

        ' Only the Angle update in this pass carries forward; X and Y are worked out again in the
        ' next loop.
        For I12 = 1 To UBound(Wheel)
            wtf = Wheel(I12).Angle * PI / 180
            X = RADIUS * Cos(wtf)
            Y = RADIUS * -Sin(wtf)

            wtf = (Wheel(I12).Angle + OffsetAngle) * PI / 180
            X = (RADIUS - 10) * Cos(wtf)
            Y = (RADIUS - 10) * -Sin(wtf)
            Wheel(I12).Angle = Wheel(I12).Angle + Speed
        Next I12
        For I12 = 2 To UBound(Wheel)
            ' Speed is taken back out, so a position uses the slot's angle before this call's step
            ' plus CenterOff, that is 90 + (I12 - 1) * OffsetAngle.
            wtf = ((Wheel(I12).Angle + CenterOff) - Speed) * PI / 180
            X = (RADIUS - 20) * Cos(wtf)
            Y = (RADIUS - 20) * -Sin(wtf)
            ' The first half of the slots runs down the left, shifted 55 pixels further left, and
            ' the second half climbs back up the right, so slot I12 and slot UBound + 2 - I12
            ' share a row. With 5 slots, slots 2 and 5 top at MC/2 and slots 3 and 4 at 1.5·MC.
            If I12 - 1 <= VV Then
                lblBul(I12).Top = (I12 - 1) * (MC) - MC / 2
                lblBul(I12).Left = RadW + X - 55
            Else
                lblBul(I12).Top = (UBound(Wheel) - (I12 - 1)) * MC - MC / 2

                lblBul(I12).Left = RadW + X
            End If
            lblBul(I12).Visible = True
        Next I12
        ' Naming restarts from Spin(1) on every layout, so a rebuild discards any rotation made
        ' with the Spin button.
        GoRound = 1
        GoRoundRobin()
        cmdSpin.Left = RadW - cmdSpin.Width / 2 + 12
        ' labCenter copies the bullet's size and font and sits 50 pixels below the vertical
        ' centre, with lblBul(1) 25 pixels above it, both aligned with the Spin button.
        labCenter.Width = lblBul(1).Width
        labCenter.Height = lblBul(1).Height
        labCenter.Font = lblBul(1).Font
        labCenter.Left = cmdSpin.Left
        labCenter.Top = WinH / 2 + 50
        lblBul(1).Top = labCenter.Top - lblBul(1).Height - 25
        lblBul(1).Left = labCenter.Left
        lblBul(1).Visible = True

        cmdClose.Left = cmdSpin.Left
        cmdClose.Top = cmdSpin.Top + cmdSpin.Height + 10
        Application.DoEvents()
        VMax = UBound(Wheel)
        Dim LL As System.Int16
        If VMax Mod 2 = 0 Then
            DisX = VMax / 2
            LL = 1
        Else
            DisX = (VMax - 1) / 2 + 1
            LL = 2

        End If
        Dim II As System.Int16
        For II = LL To DisX

            lblLine(II).Top = lblBul(II).Top + 5
            lblLine(II).Left = lblBul(II).Left + lblBul(II).Width
            ' Each line starts at the right edge of its left bullet and ends one pixel past the
            ' left edge of the partner slot VMax + 2 - II.
            lblLine(II).Width = (lblBul(VMax + 2 - II).Left) - lblLine(II).Left + 1
            lblLine(II).Visible = True
        Next II
        Exit Sub
L0:     ErrorNotice(Err.Number, "Render")
        Resume Next

    End Sub
    ''' <summary>
    ''' Fills every slot from the undrawn players Spin(1) to Spin(UBound(Wheel)), wrapping back to Spin(1). The wrap
    ''' returns GoRound to where it started, and the extra step at the end moves it on by one, so
    ''' each call rotates the names by one slot. Example with 5 slots: 1,2,3,4,5, then 2,3,4,5,1.
    ''' </summary>
    Private Sub GoRoundRobin()
        Dim I12 As Integer
        Dim GoCount As Integer
        GoCount = 1
        For I12 = GoCount To UBound(Wheel)

            ' Slots and Spin indices both run 1..UBound(Wheel), so with an odd count every
            ' included player is placed, and with an even count Spin(CS), shown in labCenter,
            ' never enters the wheel.
            lblBul(I12).Text = Tour.TPlayName(Spin(GoRound))

            GoRound = GoRound + 1

            If GoRound > UBound(Wheel) Then GoRound = 1
        Next I12

        GoRound = GoRound + 1

        If GoRound > UBound(Wheel) Then GoRound = 1
    End Sub

    ''' <summary>
    ''' Flips the pressed player's exclusion, recolours its name (red when excluded, grey when
    ''' included) and rebuilds the pairing for the new set of players.
    ''' </summary>
    Private Sub mnuName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuName.Click

        If Tour.Tspin(Lindex) = True Then
            lblName(Lindex).BackColor = Color.Gray
            Tour.Tspin(Lindex) = False
        Else
            lblName(Lindex).BackColor = Color.Red
            Tour.Tspin(Lindex) = True
        End If
        cmdNew()
    End Sub
    ''' <summary>
    ''' Only renames the bullets; positions and lines stay, so each click shows the next round.
    ''' </summary>
    Private Sub cmdSpin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSpin.Click
        GoRoundRobin()
    End Sub
    ''' <summary>
    ''' Draws only for the backgrounds 8–11 that Enjoy marks with PaintIt, disposing the previous
    ''' brush before replacing it. Each branch runs from its colour at the top-left corner to black
    ''' at the bottom-right; a value without its own branch uses dark red, like 9.
    ''' </summary>
    Private Sub picWindow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picWindow.Paint
        Dim cc3, cc4 As Point
        If PaintIt = False Then Exit Sub
        If baseBackground IsNot Nothing Then baseBackground.Dispose()
        If Setting.BackCol = 8 Then
            cc3 = New Point(0, 0)
            cc4 = New Point(picWindow.Width, picWindow.Height)
            baseBackground = New LinearGradientBrush(cc3, cc4, Color.DarkOliveGreen, Color.Black)
        ElseIf Setting.BackCol = 9 Then
            cc4 = New Point(0, 0)
            cc3 = New Point(picWindow.Width, picWindow.Height)
            baseBackground = New LinearGradientBrush(cc4, cc3, Color.DarkRed, Color.Black)
        ElseIf Setting.BackCol = 10 Then
            cc4 = New Point(0, 0)
            cc3 = New Point(picWindow.Width, picWindow.Height)
            baseBackground = New LinearGradientBrush(cc4, cc3, Color.DarkMagenta, Color.Black)
        ElseIf Setting.BackCol = 11 Then
            cc4 = New Point(0, 0)
            cc3 = New Point(picWindow.Width, picWindow.Height)
            baseBackground = New LinearGradientBrush(cc4, cc3, Color.DarkSlateGray, Color.Black)

        Else
            cc4 = New Point(0, 0)
            cc3 = New Point(picWindow.Width, picWindow.Height)
            baseBackground = New LinearGradientBrush(cc4, cc3, Color.DarkRed, Color.Black)
        End If
        e.Graphics.FillRectangle(baseBackground, picWindow.ClientRectangle)
    End Sub
End Class
