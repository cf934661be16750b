' A door-prize wheel form that lists up to 128 players in four columns of 32 name labels on the
' right of picWindow and draws the eligible ones as numbered bullets on a circle on the left.
' cmdNew gathers every player whose Tour.Tspin flag is clear into Spin and lays out one wedge per
' player in Wheel. Render then places the bullets and records a marker point per wedge in SpinLoc.
' A spin runs on tmrTimer, which hops lblSpin to random wedges until a drawn hit count is reached;
' the last wedge's player is flagged, shown in green and saved. Timer1 then rebuilds the wheel
' without that player. Load must compute Player and NameH before LoadBul creates the labels, and
' cmdNew depends on those labels existing.
Option Strict Off
Option Explicit On

Friend Class frmWheel

    ''' <summary>
    ''' When True and Tour.TRanMan = 4, names and the player count come from Tour.TCalcOwner instead
    ''' of Tour.TPlayName and Tour.Tsex.
    ''' </summary>
    Private PrizeToScotchTeam As Boolean = False
    ''' <summary>
    ''' Running Left/Top for laying out name labels; Left steps 91 px to the next column after every
    ''' 32nd label and Top returns to 1.
    ''' </summary>
    Dim leftL As Short
    Dim TopL As Short
    ''' <summary>
    ''' Counts Timer2 ticks while the horn is on; the sound plays at 12, 24 and 36, and the count of
    ''' 36 switches the horn off.
    ''' </summary>
    Dim HornCount As Short
    ''' <summary>
    ''' Both arrays start empty and LoadBul grows them to 0..128; only indices 1..128 are filled,
    ''' matching 1-based player numbers.
    ''' </summary>
    Dim lblBul() As Label = New Label() {}
    Dim lblName() As Label = New Label() {}

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' HitCount is the number of marker hops for the current spin and CurHit the hops done so far;
    ''' the spin ends when they are equal.
    ''' </summary>
    Dim HitCount, CurHit As Short
    ''' <summary>
    ''' SpinLoc(j, 1) and SpinLoc(j, 2) hold the pixel Left/Top of the marker for wedge j, filled by
    ''' Render and read by tmrTimer_Tick.
    ''' </summary>
    Dim SpinLoc(128, 2) As Short
    ''' <summary>
    ''' Wedge index under the marker; the value it holds on the final tick picks the winner.
    ''' </summary>
    Dim HitBall As Short
    ''' <summary>
    ''' Player number of the name label last clicked, read by mnuName_Click when the context menu
    ''' item is chosen.
    ''' </summary>
    Dim Lindex As Short

    ''' <summary>
    ''' One wedge: Angle is in degrees, counterclockwise from the positive x axis, and Kind holds
    ''' the player number as text, which Val turns back into an index.
    ''' </summary>
    Private Structure WheelInfo
        Dim Angle As Double
        Dim Color As Integer
        Dim Kind As String
    End Structure

    Dim RightA As Object
    Dim LeftA As Double
    Dim LeftB As Single
    ''' <summary>
    ''' Number of players still in the draw; Spin(1..CS) holds their player numbers in ascending
    ''' order.
    ''' </summary>
    Dim CS As Short
    ''' <summary>
    ''' Height of one name label, sized so that 32 rows plus 1 px gaps fit in picWindow.
    ''' </summary>
    Dim NameH As Short
    Dim Spin(128) As Short

    Dim RightB As Single
    Dim CenterOff As Double

    Const DURATION As Short = 30 ' Duration of spin in updates
    ''' <summary>
    ''' Radius of the bullet ring in px, set by Render from the smaller side of the wheel area;
    ''' INRADIUS, 30 px smaller, sets the marker ring.
    ''' </summary>
    Dim RADIUS As Short ' Radius of wheel
    Dim INRADIUS As Short

    Dim OffsetAngle As Double ' Angle between next wedge
    Dim Delay As Single
    Dim Speed As Double
    Dim WinW, WinH As Integer
    Dim Wheel() As WheelInfo

    ''' <summary>
    ''' Creates 128 bullet labels and 128 name labels on picWindow, whatever the player count, so
    ''' later code can index any slot 1..128 without checks. It reads Player and NameH, so both must
    ''' be set first. Tag stores the 1-based index that the mouse handlers read back. Any error is
    ''' reported and Resume Next continues with the next statement.
    ''' </summary>
    Private Sub LoadBul()
        On Error GoTo L0
        ReDim Preserve lblBul(128)
        For i = 1 To 128
            lblBul(i) = New Label
            With lblBul(i)
                .Name = "lblBul"
                .Text = ""
                .Parent = Me.picWindow
                ' With 32 or fewer players the bullets are 32x24 with the large image, otherwise
                ' 17x11 with the small image, so more bullets fit around the ring.
                .Width = IIf(Player <= 32, 32, 17)
                .Font = IIf(Player <= 32, MyArial8, TimeFontSM)
                .Height = IIf(Player <= 32, 24, 11)
                .Image = IIf(Player <= 32, Me.labBulLarge.Image, Me.labBullet.Image)
                .TextAlign = IIf(Player <= 32, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter)
                .BackColor = Color.Transparent
                .ForeColor = Color.Black
                .Visible = False
                .Tag = i
            End With
            AddHandler lblBul(i).MouseDown, AddressOf lblBulD_MouseDown
            Me.picWindow.Controls.Add(lblBul(i))
        Next
        ReDim Preserve lblName(128)
        For i = 1 To 128
            lblName(i) = New Label()
            With lblName(i)
                .Name = "lblName"
                .Text = ""
                .ContextMenuStrip = Me.PopMenu1
                .Parent = Me.picWindow
                .Width = 90
                .Font = MyArial8
                ' Height comes from NameH; SizeMe resets it later when the window size changes.
                .Height = NameH
                .TextAlign = ContentAlignment.MiddleLeft
                .BackColor = Color.Gray
                .ForeColor = Color.White
                .Visible = True
                .Tag = i
            End With
            AddHandler lblName(i).MouseDown, AddressOf lblNameD_MouseDown
            Me.picWindow.Controls.Add(lblName(i))
        Next
        Exit Sub
L0:
        ErrorNotice(Err.Number, "LoadBull")
        Resume Next
    End Sub

    ''' <summary>
    ''' Runs after load, after each win, after a reset or a menu toggle and after a monitor move, so
    ''' it must rebuild everything from Tour.Tspin alone.
    ''' </summary>
    Private Sub cmdNew()
        ' set up new window each hit
        cmdSpin.Enabled = False
        Me.labDual.Enabled = False
        Me.MOveNextToolStripMenuItem.Enabled = False
        lblSpin.Visible = False
        System.Windows.Forms.Application.DoEvents()
        ' For example, with Player = 5 and players 2 and 4 already flagged, this leaves CS = 3 and
        ' Spin(1..3) = 1, 3, 5.
        CS = 0
        For I = 1 To Player
            If Not Tour.Tspin(I) Then
                CS = CS + 1
                Spin(CS) = I
            End If
        Next I
        ' With nobody left, the buttons are centred in the area left of the first name column, the
        ' wheel is not rendered and the spin controls stay disabled.
        If CS = 0 Then
            cmdSpin.Left = CInt((lblName(1).Left - cmdSpin.Width) / 2)
            lblDone.Left = CInt((lblName(1).Left - lblDone.Width) / 2)
            cmdClose.Left = cmdSpin.Left
            cmdreset.Left = cmdClose.Left
            cmdSpin.Top = CInt((Me.Height - cmdSpin.Height) / 2 - cmdSpin.Height)
            lblDone.Top = cmdSpin.Top - lblDone.Height - 5
            cmdClose.Top = cmdSpin.Top + cmdSpin.Height + 10
            cmdreset.Top = cmdClose.Top + cmdClose.Height + 10
            lblWheel.Text = ""
            cmdSpin.Enabled = False
            Me.labDual.Enabled = False
            Me.MOveNextToolStripMenuItem.Enabled = False
            lblDone.Text = "All Players Won!"
            cmdClose.Visible = True
            cmdreset.Visible = True
            Exit Sub
        Else
            cmdClose.Visible = True
            cmdSpin.Visible = True
            lblDone.Text = ""
            cmdreset.Visible = False
        End If
        For m As Short = 1 To 128
            If Me.lblBul(m).Visible Then Me.lblBul(m).Visible = 0
        Next
        ' Index 0 of Wheel is left unused, so UBound(Wheel) equals CS. For CS = 8, OffsetAngle is
        ' 45 and CenterOff 22.5.
        ReDim Wheel(CS)
        OffsetAngle = 360 / UBound(Wheel) ' Angle between wedge centers
        CenterOff = OffsetAngle / 2 ' distance between wedge center and edge
        LeftB = 6 + CenterOff
        RightB = 6 - CenterOff
        For J As Short = 1 To UBound(Wheel)
            ' Assign base coordinate to wedge center
            Wheel(J).Angle = J * OffsetAngle + CenterOff + 90 - (OffsetAngle * 2)
            Wheel(J).Kind = Spin(J)
        Next J
        ' Render overwrites WinH and WinW with its own sizes before it uses them.
        WinH = picWindow.ClientRectangle.Height
        WinW = WinH
        Render()
        cmdSpin.Enabled = True
        Me.labDual.Enabled = True
        Me.MOveNextToolStripMenuItem.Enabled = True
        cmdClose.Enabled = True
        Exit Sub

    End Sub

    ''' <summary>
    ''' Clears the won flag of every player 1..Player and greys the labels. It saves the tournament
    ''' unless Pool.PicSim is visible, then rebuilds the wheel with everyone back in.
    ''' </summary>
    Private Sub cmdreset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdreset.Click
        RC = MsgBox("Reset all players for door prizes spinning?", MsgBoxStyle.YesNo, GameName)
        If RC = MsgBoxResult.No Then
            Exit Sub
        End If
        For I As Short = 1 To Player
            Tour.Tspin(I) = False
            lblName(I).BackColor = Color.Gray
        Next I
        If Pool.PicSim.Visible Then
            'do nothing
        Else
            Pool.SaveTour(False, False, False)
        End If
        cmdNew()
        Exit Sub
    End Sub


    Private Sub frmWheel_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DisposeLater(Me)
    End Sub

    ''' <summary>
    ''' Maps a background code from Setting.BackCol to picWindow's look. Most codes tile an image
    ''' from Pool, 7 gives plain black, and 8 to 11 set PaintIt so that picWindow_Paint draws a
    ''' gradient instead. Any other code leaves the background as it was.
    ''' </summary>
    Private Sub Enjoy(ByRef MyPic As Short)
        On Error GoTo L0
        Select Case MyPic
            Case 0
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack0.Image
            Case 1
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack1.Image
            Case 2
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack2.Image
            Case 3
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack3.Image
            Case 4
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack4.Image
            Case 5
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack5.Image
            Case 6, 19
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack6.Image
            Case 7
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
                Me.picWindow.BackgroundImage = Nothing
                Me.picWindow.BackColor = Color.Black
            Case 8, 9, 10, 11
                PaintIt = True
                Me.picWindow.BackgroundImage = Nothing
            Case 12
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack7.Image
            Case 13
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack8.Image
            Case 14
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack9.Image
            Case 15
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack10.Image
            Case 16
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack11.Image
            Case 17
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack12.Image
            Case 18
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack13.Image
            Case 20
                PaintIt = False
                Me.picWindow.BackgroundImageLayout = ImageLayout.Tile
                Me.picWindow.BackgroundImage = Pool.picBack15.Image
        End Select
        picWindow.Refresh()
        Exit Sub
L0:
        ErrorNotice(Err.Number, "EnjoyWheel")
        Resume Next
    End Sub

    ''' <summary>
    ''' The form takes Pool's size, position and icon, then sizes picWindow to fill the client area
    ''' less a 25 px strip.
    ''' </summary>
    Private Sub frmWheel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0

        Me.Width = Pool.Width
        Me.Height = Pool.Height
        Me.Left = Pool.Left
        Me.Top = Pool.Top
        Me.Icon = Pool.Icon
        Me.Text = MeText & " / Spinning Wheel"
        Dim Chosen As Short
        HitBall = GetRandomNumber(1, 10)
        lblDone.Text = ""
        Enjoy(Setting.BackCol)

        picWindow.Top = 0
        picWindow.Left = 0
        picWindow.Height = Me.ClientRectangle.Height - 25
        picWindow.Width = Me.Width
        picWindow.Left = 0

        ' Name columns start 372 px from picWindow's right edge, which leaves room for four 91 px
        ' columns (364 px); the wheel uses the space to the left.
        leftL = CShort(picWindow.Width - 360 - 12)
        labDual.Left = leftL - labDual.Width - 10
        labInfo.Left = labDual.Left
        TopL = 1
        ' For example, a 672 px high picWindow gives NameH = 20; label 32 then has Top 1 + 31 * 21
        ' = 652 and ends at 672.
        NameH = CShort((picWindow.Height - 32) / 32)
        System.Windows.Forms.Application.DoEvents()
        ' For Scotch teams, owners are counted from slot 1 up to the first blank name, or to all
        ' 128. Otherwise every slot with Tour.Tsex > 0 is counted.
        If Tour.TRanMan = 4 And PrizeToScotchTeam Then
            Chosen = 1
            CountReg = 0
            Do
                If Trim(Tour.TCalcOwner(Chosen)) <> "" Then
                    CountReg = CountReg + 1
                    Chosen = Chosen + 1
                    If Chosen = 129 Then Exit Do
                Else
                    Exit Do
                End If
            Loop
            Player = CountReg
        Else
            CountReg = 0
            For W As Short = 1 To 128
                If Tour.Tsex(W) > 0 Then CountReg = CountReg + 1
            Next W
            Player = CountReg
        End If

        ' Needs Player and NameH computed above, since LoadBul reads both.
        LoadBul()

        ' Fills the columns top to bottom: slots 1-32, 33-64, 65-96 and 97-128. Slots above Player
        ' are dark grey and disabled, and players who already won show red.
        For l As Short = 1 To 128
            lblName(l).Left = leftL
            lblName(l).Top = TopL
            If Tour.TRanMan = 4 And PrizeToScotchTeam Then
                If l <= Player Then lblName(l).Text = l & "- " & Trim(Tour.TCalcOwner(l))
            Else
                If l <= Player Then lblName(l).Text = l & "- " & Tour.TPlayName(l)
            End If
            If l > Player Then lblName(l).BackColor = Color.DarkGray

            ' Checked after the grey-out, so red takes precedence for any slot whose won flag is
            ' set.
            If Tour.Tspin(l) Then lblName(l).BackColor = Color.Red
            lblName(l).Visible = True
            If l > Player Then lblName(l).Enabled = False
            If l Mod 32 = 0 Then
                TopL = 1
                leftL = leftL + 90 + 1
            Else
                TopL = TopL + NameH + 1
            End If
        Next

        ' Has to run after the labels are placed, because cmdNew and Render read lblName(1).Left
        ' to find the wheel area.
        cmdNew()
        InflateLogo()

        Me.Visible = True
        System.Windows.Forms.Application.DoEvents()
        FadeIn(Me)
        Exit Sub
L0:
        ErrorNotice(Err.Number, "WheelLoad")
        Resume Next
    End Sub

    Private Sub InflateLogo()
        On Error GoTo L1
        Exit Sub
L1:
        ErrorNotice(Err.Number, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Repeats Load's layout for the current size after the form moves to another monitor. It also
    ''' resets label heights because NameH may change. Player is not recounted and no labels are
    ''' recreated.
    ''' </summary>
    Private Sub SizeMe()
        Enjoy(Setting.BackCol)
        picWindow.Top = 0
        picWindow.Left = 0
        picWindow.Height = Me.ClientRectangle.Height - 25
        picWindow.Width = Me.Width
        picWindow.Left = 0

        leftL = CShort(picWindow.Width - 360 - 12)
        labDual.Left = leftL - labDual.Width - 10
        labInfo.Left = labDual.Left
        TopL = 1
        NameH = CShort((picWindow.Height - 32) / 32)

        For l As Short = 1 To 128
            lblName(l).Left = leftL
            lblName(l).Top = TopL
            lblName(l).Height = NameH
            If Tour.TRanMan = 4 And PrizeToScotchTeam Then
                If l <= Player Then lblName(l).Text = l & "- " & Trim(Tour.TCalcOwner(l))
            Else
                If l <= Player Then lblName(l).Text = l & "- " & Tour.TPlayName(l)
            End If
            If l > Player Then lblName(l).BackColor = Color.DarkGray

            If Tour.Tspin(l) Then lblName(l).BackColor = Color.Red
            lblName(l).Visible = True
            If l > Player Then lblName(l).Enabled = False
            If l Mod 32 = 0 Then
                TopL = 1
                leftL = leftL + 90 + 1
            Else
                TopL = TopL + NameH + 1
            End If
        Next
        InflateLogo()

    End Sub
    ''' <summary>
    ''' Saves the tournament state on close unless Pool.PicSim is visible, matching cmdreset_Click.
    ''' </summary>
    Private Sub frmWheel_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Pool.PicSim.Visible Then
            'Do nothing
        Else
            Pool.SaveTour(False, False, False)
        End If
    End Sub

    Private Sub lblBulD_MouseDown(sender As Object, e As MouseEventArgs)
        ' Shows the bullet's slot index from its Tag, which is its wedge number and not the player
        ' number on it.
        RC = MsgBox(CShort(Val(CStr(CType(sender, Label).Tag))))
    End Sub

    Private Sub lblNameD_MouseDown(sender As Object, e As MouseEventArgs)
        ' Lindex is recorded before the guard below, so the context menu always targets the label
        ' last pressed.
        Dim MySelectedItem As Short = Val(CStr(CType(sender, Label).Tag))
        Lindex = MySelectedItem
        ' Clicks are ignored while spinning is disabled, except in the all-won state where players
        ' may still be re-entered.
        If cmdSpin.Enabled = False And lblDone.Text <> "All Players Won!" Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Tour.Tspin(MySelectedItem) Then
                mnuName.Text = "Re-enter #" & Trim(lblName(MySelectedItem).Text) & " in spin contest?"
            Else
                mnuName.Text = "Mark #" & Trim(lblName(MySelectedItem).Text) & " as having already won spin contest?"
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer started after a win. With more than one wedge, the wheel is rebuilt, and the
    ''' winner drops out because its flag is now set. After the last winner, green labels only turn
    ''' red.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        lblWheel.Text = ""
        cmdClose.Enabled = True
        cmdreset.Enabled = True
        If CS > 1 Then
            cmdNew()
        Else
            For i As Short = 1 To 128
                If lblName(i).BackColor = Color.Green Then lblName(i).BackColor = Color.Red
            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses a square area to the left of the name columns, with side equal to the smaller of its
    ''' width and height, centred at (XCenter, YCenter). It places each bullet on the outer ring and
    ''' stores the marker points on the inner ring. The centre comes from the unclipped width and
    ''' height.
    ''' </summary>
    Private Sub Render()
        On Error GoTo L0
        Dim J As Short
        Dim TmpX As Single

        Dim TmpY As Single
        Dim Radian As Double

        WinH = picWindow.Height - 25
        WinW = lblName(1).Left - 20
        Dim XCenter As Short = CShort(WinW / 2)
        Dim YCenter As Short = CShort(WinH / 2)

        If WinH > WinW Then WinH = WinW Else WinW = WinH
        RADIUS = CShort(WinW / 2)
        INRADIUS = RADIUS - 30

        For J = 1 To UBound(Wheel)

            Radian = (Wheel(J).Angle * Math.PI / 180)

            TmpX = RADIUS * Math.Cos(Radian)
            TmpY = RADIUS * -Math.Sin(Radian)
            Radian = ((Wheel(J).Angle + OffsetAngle) * Math.PI / 180)
            TmpX = (RADIUS - 10) * Math.Cos(Radian)
            TmpY = (RADIUS - 10) * -Math.Sin(Radian)

            ' Each wedge angle gains Speed here and again in the second ring loop, so the angles
            ' drift by 2 * Speed per call.
            Wheel(J).Angle = Wheel(J).Angle + Speed
        Next J

        ' Subtracting Speed cancels the increment just made, so each bullet sits at the wedge
        ' angle plus CenterOff. For CS = 4, wedge 1 is at 45 + 45 = 90 degrees: TmpX = 0 and TmpY
        ' = -(RADIUS - 20), directly above the centre. The sine is negated because screen y grows
        ' downward.
        For J = 1 To UBound(Wheel)
            Radian = (Wheel(J).Angle + CenterOff - Speed) * Math.PI / 180 'Adjust spoke angle
            TmpX = (RADIUS - 20) * Math.Cos(Radian)
            TmpY = (RADIUS - 20) * -Math.Sin(Radian)
            ' The offset sets the label's top-left corner, not its centre.
            lblBul(J).Left = XCenter + TmpX
            lblBul(J).Top = YCenter + TmpY
            lblBul(J).Text = Wheel(J).Kind
            lblBul(J).Visible = True
        Next J


        ' lblSpin, the marker, starts at the centre. The wheel text, done text and buttons stack
        ' around it, shifted 12 px right.
        lblSpin.Left = XCenter
        lblSpin.Top = YCenter
        lblWheel.Left = CInt(XCenter - lblWheel.Width / 2 + 12)
        lblWheel.Top = lblSpin.Top - lblWheel.Height - 2
        lblDone.Left = CInt(XCenter - lblDone.Width / 2 + 12)
        lblDone.Top = lblWheel.Top - lblDone.Height - 5
        cmdSpin.Left = CInt(XCenter - cmdSpin.Width / 2 + 12)
        cmdSpin.Top = lblSpin.Top + lblSpin.Height + 5

        cmdClose.Left = cmdSpin.Left
        cmdClose.Top = cmdSpin.Top + cmdSpin.Height + 10
        cmdreset.Left = cmdClose.Left
        cmdreset.Top = cmdClose.Top + cmdClose.Height + 10
        lblSpin.Visible = True
        System.Windows.Forms.Application.DoEvents()
        For J = 1 To UBound(Wheel)

            Radian = (Wheel(J).Angle * Math.PI / 180)

            TmpX = INRADIUS * Math.Cos(Radian)
            TmpY = INRADIUS * -Math.Sin(Radian)
            Radian = ((Wheel(J).Angle + OffsetAngle) * Math.PI / 180)
            TmpX = (INRADIUS - 10) * Math.Cos(Radian)
            TmpY = (INRADIUS - 10) * -Math.Sin(Radian)

            Wheel(J).Angle = Wheel(J).Angle + Speed
        Next J

        ' Marker points lie on the same angles as the bullets but at INRADIUS - 20, which is
        ' RADIUS - 50, inside the bullet ring.
        For J = 1 To UBound(Wheel)
            Radian = (Wheel(J).Angle + CenterOff - Speed) * Math.PI / 180 'Adjust spoke angle
            TmpX = (INRADIUS - 20) * Math.Cos(Radian)
            TmpY = (INRADIUS - 20) * -Math.Sin(Radian)
            SpinLoc(J, 1) = XCenter + TmpX
            SpinLoc(J, 2) = YCenter + TmpY
        Next J

        cmdSpin.Enabled = True
        Me.labDual.Enabled = True
        Me.MOveNextToolStripMenuItem.Enabled = True
        lblWheel.Text = "Ready to Spin!"

        Exit Sub
L0:
        ErrorNotice(Err.Number, "Render")
        Resume Next
    End Sub


    ''' <summary>
    ''' Ignored during a spin. It toggles the won flag of the clicked player, recolours the label
    ''' red or grey, and rebuilds the wheel so that player joins or leaves the draw.
    ''' </summary>
    Private Sub mnuName_Click(sender As Object, e As EventArgs) Handles mnuName.Click
        If tmrTimer.Enabled Then Exit Sub
        If Tour.Tspin(Lindex) Then
            lblName(Lindex).BackColor = Color.Gray
            Tour.Tspin(Lindex) = 0
        Else
            lblName(Lindex).BackColor = Color.Red
            Tour.Tspin(Lindex) = 1
        End If
        cmdNew()
    End Sub

    Private Sub cmdSpin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSpin.Click
        ' The previous winner's green highlight turns red before the next spin.
        For i As Integer = 1 To 128
            If lblName(i).BackColor = Color.Green Then lblName(i).BackColor = Color.Red
        Next
        cmdSpin.Enabled = False
        Me.labDual.Enabled = False
        Me.MOveNextToolStripMenuItem.Enabled = False
        cmdClose.Enabled = False
        ' The guard stops a second click from restarting a running spin; the hop count comes from
        ' GetRandomNumber(60, 80).
        If Not tmrTimer.Enabled Then
            lblWheel.Text = ""
            lblWheel.Text = "Good Luck!"
            CurHit = 0
            HitCount = GetRandomNumber(60, 80)
            System.Windows.Forms.Application.DoEvents()
            tmrTimer.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Before the last hop, each tick moves the marker to a random wedge's SpinLoc point and plays
    ''' a pop. On tick HitCount the current HitBall wedge wins: its player is flagged in Tour.Tspin,
    ''' coloured green, named in lblWheel and saved, and Timer1 is started.
    ''' </summary>
    Private Sub tmrTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrTimer.Tick
        CurHit = CurHit + 1
        If CurHit = HitCount Then
            ' With one wedge left, the single player Spin(1) wins. The form switches to the
            ' all-won state with reset shown but disabled until Timer1 fires.
            If CS = 1 Then
                tmrTimer.Enabled = False
                My.Computer.Audio.Stop()
                Tour.Tspin(Spin(1)) = 1
                lblName(Spin(1)).BackColor = Color.Green
                If Tour.TRanMan = 4 And PrizeToScotchTeam Then
                    lblWheel.Text = "#" & Spin(1) & " - " & Trim(Tour.TCalcOwner(Val(Wheel(HitBall).Kind)))
                Else
                    lblWheel.Text = "#" & Spin(1) & " - " & Tour.TPlayName(Val(Wheel(HitBall).Kind))
                End If
                lblDone.Text = "All Players Won!"
                cmdreset.Enabled = False
                cmdreset.Visible = True
                cmdSpin.Enabled = False
                Me.labDual.Enabled = False
                Me.MOveNextToolStripMenuItem.Enabled = False
                Timer1.Enabled = 1
                Pool.SaveTour(False, False, False)
            Else
                tmrTimer.Enabled = False
                My.Computer.Audio.Stop()
                ' Kind is text, so Val converts it back into the player's index in Tour and
                ' lblName.
                Tour.Tspin(Val(Wheel(HitBall).Kind)) = 1
                lblName(Val(Wheel(HitBall).Kind)).BackColor = Color.Green
                If Tour.TRanMan = 4 And PrizeToScotchTeam Then
                    lblWheel.Text = "#" & Wheel(HitBall).Kind & " - " & Trim(Tour.TCalcOwner(Val(Wheel(HitBall).Kind)))
                Else
                    lblWheel.Text = "#" & Wheel(HitBall).Kind & " - " & Tour.TPlayName(Val(Wheel(HitBall).Kind))
                End If
                PlaySound("ch1.wav", False)
                Pool.SaveTour(False, False, False)
                Timer1.Enabled = 1
            End If
        Else
            HitBall = GetRandomNumber(1, UBound(Wheel))
            lblSpin.Visible = False
            System.Windows.Forms.Application.DoEvents()
            lblSpin.Left = SpinLoc(HitBall, 1)
            lblSpin.Top = SpinLoc(HitBall, 2)
            lblSpin.Visible = True
            PlaySound("pop.wav", False)
            System.Windows.Forms.Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Each horn tick counts up; the sound plays on multiples of 12, and at 36 TellAll(0) switches
    ''' it off after three plays.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        HornCount = HornCount + 1
        If HornCount Mod 12 = 0 Then
            PlaySound("ah1.wav", False)
        End If
        If HornCount >= 36 Then TellAll(0)
    End Sub
    ''' <summary>
    ''' Idempotent toggle. Passing False stops the horn only if it runs and restores Button1's grey;
    ''' passing True starts it only if stopped, turns Button1 pink and restarts the count at 0.
    ''' </summary>
    Private Sub TellAll(ByVal doit As Boolean)
        If Not doit And Timer2.Enabled Then
            Me.Button1.BackColor = Color.FromArgb(224, 224, 224)
            Me.Timer2.Enabled = 0
            HornCount = 0
            System.Windows.Forms.Application.DoEvents()
        ElseIf doit And Not Timer2.Enabled Then
            Me.Button1.BackColor = Color.FromArgb(255, 128, 128)
            HornCount = 0
            Me.Timer2.Enabled = 1
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TellAll(Not Timer2.Enabled)
    End Sub

    ''' <summary>
    ''' For codes 8 to 11, paints a diagonal gradient from a dark colour to black across picWindow;
    ''' any other code while PaintIt is set uses dark red. The brush from the previous paint is
    ''' disposed before a new one is made.
    ''' </summary>
    Private Sub picWindow_Paint(sender As Object, e As PaintEventArgs) Handles picWindow.Paint
        If PaintIt Then
            If baseBackground IsNot Nothing Then baseBackground.Dispose()
            If Setting.BackCol = 8 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(picWindow.Width, picWindow.Height), Color.DarkOliveGreen, Color.Black)
            ElseIf Setting.BackCol = 9 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(picWindow.Width, picWindow.Height), Color.DarkRed, Color.Black)
            ElseIf Setting.BackCol = 10 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(picWindow.Width, picWindow.Height), Color.DarkMagenta, Color.Black)
            ElseIf Setting.BackCol = 11 Then
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(picWindow.Width, picWindow.Height), Color.DarkSlateGray, Color.Black)
            Else
                baseBackground = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(picWindow.Width, picWindow.Height), Color.DarkRed, Color.Black)
            End If
            e.Graphics.FillRectangle(baseBackground, picWindow.ClientRectangle)
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Refused with a beep while spinning is disabled. Otherwise the form is hidden, moved to the
    ''' next monitor, relaid out by SizeMe and rebuilt by cmdNew, then shown again.
    ''' </summary>
    Private Sub labDual_Click(sender As Object, e As EventArgs) Handles labDual.Click
        If Not cmdSpin.Enabled Then Beep() : Exit Sub
        Me.Visible = 0
        System.Windows.Forms.Application.DoEvents()
        MoveToNextMonitor(Me, 1, 0, 0)
        SizeMe()
        cmdNew()
        Me.Visible = 1
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub MOveNextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MOveNextToolStripMenuItem.Click
        Call labDual_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The tool item runs a spin only when the button itself would accept one, keeping the same
    ''' guard as cmdSpin.
    ''' </summary>
    Private Sub SpinTool_Click(sender As Object, e As EventArgs) Handles SpinTool.Click
        If cmdSpin.Enabled Then
            Call cmdSpin_Click(sender, e)
        End If
    End Sub

    Private Sub labInfo_Click(sender As Object, e As EventArgs) Handles labInfo.Click
        RC = MsgBox("This wheel will randomly select a currently registered player.  Use it for door prizes, etc.  The numbers on the wheel represent the roster starting line-up." & vbCrLf & vbCrLf & "To reintroduce a previous winner into the draw, right click its Alias on the right-pane.  You may experiment while using the tournament simulator in ""Help"" menu.", MsgBoxStyle.OkOnly, GameName)
    End Sub

End Class
