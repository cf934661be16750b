Partial Public Class Pool

    ' Fields the other forms read and set on the main window.
    Public StopDynamic As Boolean = False
    Public SeekingRace As Boolean = False
    Public Correcting As Boolean = False
    Public Flash1 As Short = 0
    Public HornTime As Short = 0
    Public labWidth As Integer = 0
    Public PoolChipDead As Image
    ''' <summary>
    ''' Index 0 is left empty and entries 1 to 8 start as "Not set ", so the array is read from 1;
    ''' first8Line, declared with upper bound 8, gives a matching short for each of those indexes.
    ''' </summary>
    Public first8() As String = {"", "Not set ", "Not set ", "Not set ", "Not set ", "Not set ", "Not set ", "Not set ", "Not set "}
    Public first8Line(8) As Short
    Public QRcodeFlyer As Boolean = False
    Public TestedOk As Integer = 0
    Public LastRoundToLookUpforStat As Short = 0
    ' Scheme picture frames of the game styles 6 and up, one per bracket state 0..6 (SetPicFF).
    Public PicFF(6) As Image

    ''' <summary>
    ''' Created here rather than on the designer. WithEvents lets TimerTemp_Tick handle it: LbLTemp
    ''' starts it for three seconds, and the tick turns it off again and puts the wait label back.
    ''' </summary>
    Private WithEvents TimerTemp As New System.Windows.Forms.Timer

#Region "Main screen"

    Private Sub Pool_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With Resume Next after ErrorNotice, a statement that fails is reported and loading goes
        ' on with the next statement, so one bad setting does not stop the main window from
        ' opening.
        On Error GoTo L0
        ' makeNum numbers the days from 1 Jan 2000 as day 1. For example, "020100" gives 2, and
        ' today's ddMMyy gives today's day number.
        TodayNum = makeNum(Format(Now, "ddMMyy"), False)
        TodayDateShort = Format(Now, "ddMMyy")
        Me.WindowState = FormWindowState.Maximized

        lblHID0.Text = Trim(MyHall.Hall)
        lblHID1.Text = Trim(MyHall.Inquiry)
        lblHID2.Text = Trim(MyHall.Hemail)
        lblHID3.Text = Trim(MyHall.HWeb)
        lblPoolHall.Text = Trim(MyHall.Hall)
        lblAddress.Text = Trim(MyHall.HStreet)
        lblStaCount.Text = Trim(MyHall.HState) & " " & Trim(MyHall.Hcountry)
        lblInquiry.Text = "Inquiry: " & Trim(MyHall.Inquiry)
        ' The " Ext: " part is added only when the extension is not blank. The area code and
        ' number are always added, even when empty.
        lblInquiry.Text &= " " & Trim(MyHall.HAreaCode) & " " & MyHall.Hnumber & IIf(Trim(MyHall.Hextension) <> "", " Ext: " & Trim(MyHall.Hextension), "")
        ' A blank email shows as "Email: /", while a blank web address just leaves " Web:" with
        ' nothing after it.
        lblInquiry2.Text = IIf(Trim(MyHall.Hemail) = "", "Email: /", "Email: " & Trim(MyHall.Hemail))
        lblInquiry2.Text &= IIf(Trim(MyHall.HWeb) = "", " Web:", " Web: " & Trim(MyHall.HWeb))
        lblTourID.Text = MakeDate(TodayNum, True, False, False)

        LoadMyLogo()
        ' The bracket's colours from the saved scheme, as the settings screen applies them.
        SetScheme(Setting.GameStyle)
        ' SetScheme fills ColHolder, and its seven colours are copied into SchemeCol. UpdateStatus
        ' later counts bracket buttons by comparing their BackColor with SchemeCol(2), (3) and
        ' (4), so these entries must hold the scheme's real colours.
        For b As Integer = 0 To 6 : SchemeCol(b) = ColHolder(b) : Next

        ' "Bil" is the only sport handled. SetSport must run before UpSport, because UpSport
        ' builds each table's tooltip from the GameApparatus word that SetSport sets.
        mnuBil.Checked = True
        SportAcro = "Bil"
        SetSport(SportAcro)
        UpSport()
        ' CurrentBackGround keeps the chosen background number, and CustToBlack(False) goes back
        ' to the same Setting.BackCol after a blackout.
        Enjoy(Setting.BackCol)
        CurrentBackGround = Setting.BackCol
        SetTableName()
        BracketJoin()
        GangInit()
        ' ShortVar(5) counts seconds between auto-scroll steps; a value of 0 or below falls back
        ' to 5000 ms. For example, 8 gives an interval of 8000 ms.
        TimerAutoScroll.Interval = IIf(Newset.ShortVar(5) > 0, Newset.ShortVar(5) * 1000, 5000)
        Timer21.Enabled = True

        ' Validation sets SOFTIDV3 before UpdateTourName builds the window title. The " / ID# "
        ' part of TitleText appears only when SOFTIDV3 is above 0.
        Validation()
        LogFromFile()
        UpdateTourName()

        ' The SMS menu and its status icons show only when the user file is logged, the parameters
        ' loaded and a gateway name is set. In every other case both icons are cleared.
        If UserFileLogged And LoadedParametersOK And MySMSgateway <> "" Then
            mnuSMS.Visible = True
            If MySMSadvanced Then
                labTwit.Visible = True
                imaBCA.Image = labSMSplus.Image
                ' When the advanced mode is on, the second icon shows the green picture only when
                ' ShortVar(16) is 1, and the gray one otherwise.
                labTwit.Image = IIf(Newset.ShortVar(16) = 1, labSMSgreen.Image, labSMSGray.Image)
            Else
                labTwit.Visible = False
                imaBCA.Image = labSMSon.Image
            End If
        Else
            mnuSMS.Visible = False
            labTwit.Visible = False
            imaBCA.Image = Nothing
        End If
        lblEloMini.Image = IIf(EloRateON, labEloON.Image, labEloOFF.Image)
        mnuPreDraw.Enabled = False
        ' The clock label is red while Timer5 runs and gray while it is stopped; labClock_Click
        ' keeps this same rule when it toggles the timer.
        labClock.ForeColor = IIf(Timer5.Enabled, Color.Red, Color.Gray)
        Exit Sub
L0:     ErrorNotice(Err.Number, "Pool_Load")
        Resume Next
    End Sub

    Private Sub Pool_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The flag is cleared before the member form opens, so each request to log in shows the
        ' form only once.
        If ShowLogin Then
            ShowLogin = False
            ShowMemberForm()
        End If
    End Sub

    ''' <summary>
    ''' The answer counts as True only for Yes. Closing the box or choosing No both give False.
    ''' </summary>
    Public Function AnswerMe() As Boolean
        RC = MsgBox("The main window is busy (shuffling or race panel open).  Print the scoresheet anyway?", MsgBoxStyle.YesNo, GameName)
        Return RC = vbYes
    End Function

    ''' <summary>
    ''' Builds the clock label's tooltip. An average game time is added only when Setting.Confirm is
    ''' on and at least one match has a recorded length.
    ''' </summary>
    Public Sub AVGmimutesDisplay()
        Dim g As Short
        Dim Tot As Double = 0
        Dim Cnt As Short = 0
        If TourON() Or TourSim() Then
            For g = 1 To UBound(Tour.MatchLen)
                ' MatchLen is divided by 6 to give minutes, and only matches with a length above 0
                ' count. For example, lengths of 120 and 240 give 20 and 40 minutes, so the
                ' tooltip shows "30.0 min (2 matches)".
                If Tour.MatchLen(g) > 0 Then Tot += Tour.MatchLen(g) / 6 : Cnt += 1
            Next
        End If
        If Cnt = 0 Or Not Setting.Confirm Then
            ToolTip1.SetToolTip(labClock, "Timers ON/OFF")
        Else
            ToolTip1.SetToolTip(labClock, "Timers ON/OFF" & vbCrLf & "Average game time: " & Format(Tot / Cnt, "0.0") & " min (" & Cnt & " matches)")
        End If
    End Sub

    ''' <summary>
    ''' Empties tables 1 to MaxTable: each is turned off and loses its players, start time and
    ''' match. UpdateTableTime(0) then redraws them from Tour.TableOn, not from a round-robin round.
    ''' </summary>
    Public Sub CloseAllTable()
        Dim f As Short
        For f = 1 To CShort(MaxTable)
            Tour.TableOn(f) = False
            Tour.TablePlayer1(f) = "" : Tour.TablePlayer2(f) = ""
            Tour.TableTime(f) = 0 : Tour.TableMatch(f) = 0
        Next
        UpdateTableTime(0, False)
    End Sub

    Public Sub CustToBlack(ByVal BlackOn As Boolean)
        ' TempBlack also makes PanScreen_Paint skip its gradient, so the panel stays plain black
        ' even when the saved background is a painted one.
        TempBlack = BlackOn
        If BlackOn Then
            PaintIt = False
            PanScreen.BackgroundImage = Nothing
            PanScreen.BackColor = Color.Black
            PanScreen.Refresh()
        Else
            Enjoy(Setting.BackCol)
            CurrentBackGround = Setting.BackCol
        End If
    End Sub

    Public Sub DoCallSetting(ByVal FromCall As Boolean)
        frmSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Picks the main panel's background from a number. 0 to 6 and 12 to 20 are pictures, tiled
    ''' except 19, which is stretched. 7 is plain black. 8 to 11 set PaintIt so PanScreen_Paint
    ''' draws a gradient. For any other number the layout becomes Tile and the image is left as it
    ''' was.
    ''' </summary>
    Public Sub Enjoy(ByVal MyPic As Short)
        On Error GoTo L0
        ' PaintIt is cleared first, so only the 8 to 11 case turns the painted gradient on; any
        ' picture choice turns it off.
        PaintIt = False
        PanScreen.BackgroundImageLayout = ImageLayout.Tile
        Select Case MyPic
            Case 0 : PanScreen.BackgroundImage = picBack0.Image
            Case 1 : PanScreen.BackgroundImage = picBack1.Image
            Case 2 : PanScreen.BackgroundImage = picBack2.Image
            Case 3 : PanScreen.BackgroundImage = picBack3.Image
            Case 4 : PanScreen.BackgroundImage = picBack4.Image
            Case 5 : PanScreen.BackgroundImage = picBack5.Image
            Case 6 : PanScreen.BackgroundImage = picBack6.Image
            Case 7
                PanScreen.BackgroundImageLayout = ImageLayout.None
                PanScreen.BackgroundImage = Nothing
                PanScreen.BackColor = Color.Black
            Case 8 To 11
                PaintIt = True
                PanScreen.BackgroundImage = Nothing
            Case 12 : PanScreen.BackgroundImage = picBack7.Image
            Case 13 : PanScreen.BackgroundImage = picBack8.Image
            Case 14 : PanScreen.BackgroundImage = picBack9.Image
            Case 15 : PanScreen.BackgroundImage = picBack10.Image
            Case 16 : PanScreen.BackgroundImage = picBack11.Image
            Case 17 : PanScreen.BackgroundImage = picBack12.Image
            Case 18 : PanScreen.BackgroundImage = picBack13.Image
            Case 19
                PanScreen.BackgroundImageLayout = ImageLayout.Stretch
                PanScreen.BackgroundImage = picBack14.Image
            Case 20 : PanScreen.BackgroundImage = picBack15.Image
        End Select
        PanScreen.Refresh()
        Exit Sub
L0:     ErrorNotice(Err.Number, "Enjoy")
        Resume Next
    End Sub

    Private Sub PanScreen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanScreen.Paint
        ' Painting is skipped unless a gradient background (8 to 11) is chosen and no blackout
        ' from CustToBlack is active.
        If PaintIt = False Or TempBlack Then Exit Sub
        Dim cc3 As New Point(0, 0)
        Dim cc4 As New Point(PanScreen.Width, PanScreen.Height)
        ' The brush kept from the last paint is disposed before a new one is made, so only one
        ' brush is held at a time. It is rebuilt on each paint from the panel's current size.
        If baseBackground IsNot Nothing Then baseBackground.Dispose()
        ' The gradient runs from the top-left to the bottom-right corner, from a dark colour into
        ' black. 9, and any number not listed, gives dark red.
        Select Case Setting.BackCol
            Case 8 : baseBackground = New Drawing2D.LinearGradientBrush(cc3, cc4, Color.DarkOliveGreen, Color.Black)
            Case 10 : baseBackground = New Drawing2D.LinearGradientBrush(cc3, cc4, Color.DarkMagenta, Color.Black)
            Case 11 : baseBackground = New Drawing2D.LinearGradientBrush(cc3, cc4, Color.DarkSlateGray, Color.Black)
            Case Else : baseBackground = New Drawing2D.LinearGradientBrush(cc3, cc4, Color.DarkRed, Color.Black)
        End Select
        e.Graphics.FillRectangle(baseBackground, PanScreen.ClientRectangle)
    End Sub

    ''' <summary>
    ''' Averages the length of first-bracket matches 1 to 255 in which TheGuy took either slot; the
    ''' exact trimmed alias must match. For example, three matches totalling 540 units give 90
    ''' minutes, shown as "30.0 min (3)". With no match, "N/A" is returned.
    ''' </summary>
    Public Function GetGuyAVG(ByVal TheGuy As String) As String
        Dim g As Short
        Dim Slot As Short
        Dim Tot As Double = 0
        Dim Cnt As Short = 0
        For g = 1 To 255
            ' TopPlayID gives the first slot of match g, and Partner2 gives the other slot, so
            ' both players of the match are checked.
            Slot = TopPlayID(g)
            If Tour.MatchLen(g) > 0 Then
                If Trim(Tour.GridIDNick(Slot)) = TheGuy Or Trim(Tour.GridIDNick(Partner2(Slot))) = TheGuy Then
                    Tot += Tour.MatchLen(g) / 6 : Cnt += 1
                End If
            End If
        Next
        If Cnt = 0 Then Return "N/A"
        Return Format(Tot / Cnt, "0.0") & " min (" & Cnt & ")"
    End Function

    ' Second slot of the match that starts at Slot (255 pairs with 509, 256 with 510).
    Private Function Partner2(ByVal Slot As Short) As Short
        If Slot = 255 Then Return 509
        If Slot = 256 Then Return 510
        Return Slot + 1
    End Function

    Public Sub HelpMe(Optional ByVal FromMyBox As Boolean = False, Optional ByVal Advice As String = "", Optional ByVal b3 As Boolean = False)
        ' HelpFromMyBox stays set only while the help dialog is open, and is reset once it closes.
        HelpFromMyBox = FromMyBox
        frmHhelp.lblHead.Text = "Seldato Pro Help"
        frmHhelp.lblHelp.Image = Nothing
        ' A non-empty Advice replaces the default text. The default names HelpName and the current
        ' Topics, so callers set Topics before calling, as mnuHelpTopics_Click does.
        frmHhelp.lblHelp.Text = IIf(Advice <> "", Advice, "See the help file " & HelpName & ", topic """ & Topics & """.")
        ' The link to the main help is shown only when the help file exists under GamePath.
        frmHhelp.lblMain.Visible = System.IO.File.Exists(GamePath & HelpName)
        frmHhelp.ShowDialog()
        HelpFromMyBox = False
    End Sub

    Public Sub LbLTemp(ByVal TheMess As String)
        ' Shows TheMess in yellow in front of the other controls. After three seconds
        ' TimerTemp_Tick hides it and puts back the red "Please Wait..." text.
        lblWAIT.Text = TheMess
        lblWAIT.ForeColor = Color.Yellow
        lblWAIT.Visible = True
        lblWAIT.BringToFront()
        TimerTemp.Interval = 3000
        TimerTemp.Enabled = True
    End Sub

    Private Sub TimerTemp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTemp.Tick
        ' Also called directly, with Nothing arguments, to clear a message at once, as
        ' lblGuyLate_Click does after a CHIP late entry.
        TimerTemp.Enabled = False
        lblWAIT.Visible = False
        lblWAIT.Text = "Please Wait..."
        lblWAIT.ForeColor = Color.Red
    End Sub

    Public Sub LoadDumPicPerson(ByVal ThePic As PictureBox, ByVal TheLine As Short, ByVal b As Boolean)
        On Error GoTo L0
        Dim ImaIndex As Short
        ' Chooses the ImageList4 picture. In a simulated tour it comes from TomPic, moved on by
        ' SimPicVariety when the full name ends in "." Otherwise it is 42 for a team or a Tsex of
        ' 3, 41 for a Tsex of 2, and 40 for anything else.
        If IsTourSim Then
            ImaIndex = TomPic(TheLine)
            If RRight(Trim(Tour.TPlayFullName(TheLine)), 1) = "." Then ImaIndex += SimPicVariety
        ElseIf Tour.Tsex(TheLine) = 3 Or Tour.Tteam Then
            ImaIndex = 42
        ElseIf Tour.Tsex(TheLine) = 2 Then
            ImaIndex = 41
        Else
            ImaIndex = 40
        End If
        ' The picture is drawn into picPerson first, and FitMyPic then fits it into ThePic. If
        ' anything fails, ThePic gets the blank labWhite picture instead.
        picPerson.Image = ImageList4.Images(ImaIndex)
        FitMyPic(picPerson, ThePic)
        Exit Sub
L0:     ThePic.Image = labWhite.Image
    End Sub

    Public Sub LoadPlayList(ByVal TheLine As Short, ByVal b As Boolean)
        ' The alias is padded to 12 characters so the full names line up; longer aliases are not
        ' cut. For example, "Ann" becomes "Ann" plus nine spaces, then a space and the full name.
        lblPlayList.Items.Add(Trim(Tour.TPlayName(TheLine)).PadRight(12, " "c) & " " & Trim(Tour.TPlayFullName(TheLine)))
    End Sub

    Public Sub ResizeMe(ByVal b1 As Boolean, ByVal b2 As Boolean)
        ' Fits the window to the working area of the monitor it is on. It is set to Normal first,
        ' because the Left, Top and size values only take effect on a window that is not
        ' maximized.
        Dim Here As Screen = Screen.FromControl(Me)
        Lwidth = Here.WorkingArea.Width : Lheight = Here.WorkingArea.Height
        MainScreenWidth = Lwidth
        SetPlayTimefont()
        Me.WindowState = FormWindowState.Normal
        Me.Left = Here.WorkingArea.Left : Me.Top = Here.WorkingArea.Top
        Me.Width = Lwidth : Me.Height = Lheight
        ' Enjoy is called again so the background fits the panel's new size.
        Enjoy(Setting.BackCol)
    End Sub

    ''' <summary>
    ''' Slides the panel in ten steps of a tenth of its height, with DoEvents after each so every
    ''' step is drawn. Because of integer division, a height of 505 moves only 500 pixels. Rolling
    ''' up hides the panel at the end; rolling down shows it before it moves.
    ''' </summary>
    Public Sub RollIt(ByVal RollUp As Boolean, ByVal b2 As Boolean)
        Dim i As Short
        If RollUp Then
            For i = 1 To 10
                PanScreen.Top -= PanScreen.Height \ 10 : Application.DoEvents()
            Next
            PanScreen.Visible = False
        Else
            PanScreen.Visible = True
            For i = 1 To 10
                PanScreen.Top += PanScreen.Height \ 10 : Application.DoEvents()
            Next
        End If
    End Sub

    Public Sub SetAutoScroll(ByVal ScrollOn As Boolean)
        AutoScrollActive = ScrollOn
        TimerAutoScroll.Enabled = ScrollOn
        ' Turning auto-scroll off also puts the panel back at the top.
        If Not ScrollOn Then PanScreen.AutoScrollPosition = New Point(0, 0)
    End Sub

    Private Sub TimerAutoScroll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAutoScroll.Tick
        ' AutoScrollPosition reads as negative offsets but is set with positive ones, hence the
        ' sign changes. Each tick moves down half a screen and goes back to 0 after passing the
        ' end. For example, with a 400-pixel client and 1000-pixel content, the panel moves from 0
        ' to 200, 400 and 600, and then back to 0, because 800 reaches the limit of 1000 - 400 +
        ' 200.
        Dim Y As Integer = -PanScreen.AutoScrollPosition.Y + PanScreen.ClientSize.Height \ 2
        If Y >= PanScreen.DisplayRectangle.Height - PanScreen.ClientSize.Height + PanScreen.ClientSize.Height \ 2 Then Y = 0
        PanScreen.AutoScrollPosition = New Point(-PanScreen.AutoScrollPosition.X, Y)
    End Sub

    Public Sub SetLblMessInProgress()
        lblTourID.Text = Trim(Tour.Tname) & "  (In Progress)"
    End Sub

    Public Sub setPanStat(ByVal b As Boolean)
        ' Copies ShowIndividualAvg into ShowAVG and then rebuilds the clock tooltip with the
        ' average game time.
        ShowAVG = ShowIndividualAvg
        AVGmimutesDisplay()
    End Sub

    ''' <summary>
    ''' Builds the seven 86×13 state pictures from ImageList3. Sources 0 to 3 are fixed, while
    ''' sources 4 to 6 are moved on by OffCol to pick a colour set. StateOf stores each one under
    ''' its state: source 2 goes to PicFF(5), and source 4 to PicFF(2). For example, with OffCol 3,
    ''' source 5 uses image 8 and becomes PicFF(3).
    ''' </summary>
    Public Sub SetPicFF(ByVal OffCol As Short, ByVal IsHidden As Boolean)
        Dim P As Short
        Dim Dec As Short
        Dim Bit As Bitmap
        ' Same order as frmSettings.SetPicSS: 0,1 then NoDraw, ByeGuy, then InProgress, Waiting, Finished.
        Dim StateOf() As Short = {0, 1, 5, 6, 2, 3, 4}
        For P = 0 To 6
            Dec = IIf(P > 3, OffCol, 0)
            Bit = New Bitmap(86, 13)
            Using g As Graphics = Graphics.FromImage(Bit)
                g.DrawImage(ImageList3.Images.Item(P + Dec), 0, 0, Bit.Width, Bit.Height)
            End Using
            PicFF(StateOf(P)) = Bit
        Next
        ' IsHidden only builds PicFF, leaving the legend chips as they are. Otherwise the chips
        ' show states 2, 3 and 4.
        If IsHidden Then Exit Sub
        lblProgressCHIP.Image = PicFF(2)
        lblWaitingCHIP.Image = PicFF(3)
        lblCommitCHIP.Image = PicFF(4)
    End Sub

    ''' <summary>
    ''' An unknown acronym leaves GameApparatus and GameDrag as they were, but is still stored in
    ''' SportAcro.
    ''' </summary>
    Public Sub SetSport(ByVal Acro As String)
        Select Case Acro
            Case "Bil"
                GameApparatus = "table"
                GameDrag = "rack"
        End Select
        SportAcro = Acro
    End Sub

    Public Sub SwitchSport(ByVal TheItem As ToolStripMenuItem)
        ' mnuBil is cleared first and the chosen item checked after, so only one sport item ends
        ' up checked.
        mnuBil.Checked = False
        TheItem.Checked = True
        If TheItem Is mnuBil Then SetSport("Bil")
        UpSport()
    End Sub

    Private Sub mnuBil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBil.Click
        SwitchSport(mnuBil)
    End Sub

    Public Sub UpSport()
        Dim f As Short
        ' Tables 1 to MaxTable are given their plain index here; UpdateTableTime later replaces it
        ' with Tour.TableNumber where that is set. Each tooltip is CapIt of GameApparatus followed
        ' by "# " and the number.
        For f = 1 To CShort(MaxTable)
            TabNum(f).Text = CStr(f)
            ToolTip1.SetToolTip(TabNum(f), CapIt(GameApparatus) & "# " & f)
        Next
        ToolTip1.SetToolTip(labClock, "Timers ON/OFF")
        panTable.Refresh()
    End Sub

    Public Sub SetTableName()
        Dim x As Short
        ' The sponsor scheme number comes from SponsorName(1); anything outside 1 to 12, such as
        ' "15" or blank, becomes 1. Nothing is changed unless SponsorSet.LoadFlag is 99.
        Dim Sch As Short = Val(Newset.SponsorName(1))
        If Sch < 1 Or Sch > 12 Then Sch = 1
        If SponsorSet.LoadFlag <> 99 Then Exit Sub
        For x = 1 To CShort(MaxTable)
            lblName(x).Text = Trim(SponsorSet.TableName(Sch, x))
            ' A table with an empty name keeps the label's current colours and font. The font is
            ' changed only when a font string is stored.
            If lblName(x).Text <> "" Then
                lblName(x).BackColor = Color.FromArgb(SponsorSet.TableBackColor(Sch, x))
                lblName(x).ForeColor = Color.FromArgb(SponsorSet.TableForeColor(Sch, x))
                If Trim(SponsorSet.TableFont(Sch, x)) <> "" Then lblName(x).Font = FC.ConvertFromString(SponsorSet.TableFont(Sch, x))
            End If
        Next
    End Sub

    Public Sub ToggleMe()
        MoveToNextMonitor(Me, False, False, False)
    End Sub

    ''' <summary>
    ''' Outside an open or simulated tour, this only refreshes the title through UpdateTourName.
    ''' Otherwise it counts the visible bracket buttons 1 to 511 by their scheme colour.
    ''' </summary>
    Public Sub UpdateStatus(ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        Dim A As Short
        Dim InProg As Short = 0
        Dim Waiting As Short = 0
        Dim Done As Short = 0
        If Not (TourON() Or TourSim()) Then UpdateTourName() : Exit Sub
        For A = 1 To 511
            If PlayRoot(A).Visible Then
                If PlayRoot(A).BackColor = SchemeCol(2) Then InProg += 1
                If PlayRoot(A).BackColor = SchemeCol(3) Then Waiting += 1
                If PlayRoot(A).BackColor = SchemeCol(4) Then Done += 1
            End If
        Next
        ' A CHIP session's games done are its committed matches (its log, Tour's match arrays from 257 on).
        If ChipSession() Then Done = Tour.TWinScore.Skip(257).Count(Function(x) x <> 0)
        ' Each match in progress has two coloured buttons, so the count is halved with integer
        ' division; for example, 5 buttons show as 2. The waiting and done counts are shown as
        ' counted.
        Me.Text = TitleText() & "   [" & InProg \ 2 & " in progress, " & Waiting & " waiting, " & Done & " done]"
    End Sub

    Public Sub UpdateTableTime(ByVal TheRound As Short, ByVal b As Boolean)
        Dim f As Short
        Dim IsOn As Boolean
        For f = 1 To CShort(MaxTable)
            ' In a round robin (Tsingle 5) with a round above 0, a table's on state comes from
            ' that round in TourRR. In every other case it comes from Tour.TableOn.
            If Tour.Tsingle = 5 And TheRound > 0 Then IsOn = TourRR.TableOn(TheRound, f) Else IsOn = Tour.TableOn(f)
            ' TabOX keeps the number shown for each table: TableNumber when it is above 0, and the
            ' index otherwise.
            TabOX(f) = IIf(Tour.TableNumber(f) > 0, Tour.TableNumber(f), f)
            TabNum(f).Text = CStr(TabOX(f))
            TabNum(f).ForeColor = IIf(IsOn, TabNumOn, Color.Gray)
            lblP1(f).Text = Trim(Tour.TablePlayer1(f))
            lblP2(f).Text = Trim(Tour.TablePlayer2(f))
            ' A table's clock shows only while it has a start time and a first player. Otherwise
            ' it is cleared.
            If Tour.TableTime(f) > 0 And lblP1(f).Text <> "" Then
                lblTimer(f).Text = TableClock(Tour.TableTime(f))
            Else
                lblTimer(f).Text = ""
            End If
        Next
    End Sub

    ' Time since a table's match started (TableTime is the start in seconds of the day).
    Private Function TableClock(ByVal StartSec As Integer) As String
        Dim Pass As Integer = CInt(Now.TimeOfDay.TotalSeconds) - StartSec
        ' A start time before midnight gives a negative difference, so a day is added. For
        ' example, a start at 86000 and a current time of 400 give 800 seconds, shown as "13:20".
        ' Minutes are not capped: 150 minutes shows as "150:00".
        If Pass < 0 Then Pass += 86400
        Return Format(Pass \ 60, "00") & ":" & Format(Pass Mod 60, "00")
    End Function

    Public Sub UpdateTourName()
        ' A blank tour name leaves the label as it was, such as the date set at load.
        If Trim(Tour.Tname) <> "" Then lblTourID.Text = Trim(Tour.Tname)
        ' Only a started tour (Tstatus above 0) that is open or simulated gets the counts added to
        ' the title through UpdateStatus.
        If Tour.Tstatus > 0 And (TourON() Or TourSim()) Then UpdateStatus(False, False, False) Else Me.Text = TitleText()
    End Sub

    Private Function TitleText() As String
        ' Str puts a leading space before a positive number and Trim removes it, so the ID digits
        ' follow straight after the MAINPOSTFIX and MAINVERSION text. The ID part appears only
        ' when SOFTIDV3 is above 0, and the tour name part only when it is not blank.
        Return MeText() & IIf(SOFTIDV3 > 0, " / ID# " & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)), "") & IIf(Trim(Tour.Tname) <> "", " / " & Trim(Tour.Tname), "")
    End Function

    Public Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Dim f As Short
        If Not (TourON() Or TourSim()) Then Exit Sub
        For f = 1 To CShort(MaxTable)
            If Tour.TableTime(f) > 0 And lblP1(f).Text <> "" Then
                lblTimer(f).Text = TableClock(Tour.TableTime(f))
                ' The clock turns TimerColorHot once whole minutes since the start go past
                ' TimeAllowed; with a TimeAllowed of 0 it always stays TimerColor.
                lblTimer(f).ForeColor = IIf(Tour.TimeAllowed > 0 And (CInt(Now.TimeOfDay.TotalSeconds) - Tour.TableTime(f)) \ 60 > Tour.TimeAllowed, TimerColorHot, TimerColor)
            End If
        Next
    End Sub

    Private Sub labClock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labClock.Click
        ' Toggles the table clocks. When they are turned on, one tick is run at once, so the times
        ' show without waiting a full interval.
        Timer5.Enabled = Not Timer5.Enabled
        labClock.ForeColor = IIf(Timer5.Enabled, Color.Red, Color.Gray)
        If Timer5.Enabled Then Timer5_Tick(sender, e)
    End Sub

    Private Sub Timer21_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer21.Tick
        If Not (TourON() Or TourSim()) Then Exit Sub
        ' In a round robin, RoundInPlay is passed so each table's on state comes from the current
        ' round. For other formats 0 is passed, so Tour.TableOn is used.
        UpdateTableTime(IIf(Tour.Tsingle = 5, RoundInPlay, 0), False)
    End Sub

    ' Licence state: demo credits (SoftCode limit less the scrambled used count) and the ID#.
    Public Sub Validation()
        On Error GoTo L0
        Dim rk As Microsoft.Win32.RegistryKey
        ' Defaults of "0" and "" stay in place when a registry key is missing, which leaves no ID
        ' and no credits.
        hidenum = "0" : BackHideNum = ""
        ' Both keys are opened read-only under the current user. A missing key gives Nothing, and
        ' its read is skipped.
        rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & OLEKey, False)
        If rk IsNot Nothing Then hidenum = rk.GetValue("SoftCode", 0) : rk.Close()
        rk = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & Module1.e, False)
        If rk IsNot Nothing Then BackHideNum = rk.GetValue("Bitmap", "") : rk.Close()
        SOFTIDV3 = Val(hidenum)
        DataSheet = Val(hidenum) > 0
        ' Credits left are the stored code less the number unscramble reads from the second value.
        ' A result of 0 or below, or no code at all, gives 0 credits.
        TL = Val(hidenum) - Val(unscramble(BackHideNum, True))
        If TL <= 0 Or Not DataSheet Then TL = 0
        ' The menu is updated only when SetStringVal is off. A TrueReg install shows its picture;
        ' otherwise the menu shows the credits left.
        If Not SetStringVal Then
            If TrueReg Then
                mnuTour.Image = labTrueReg.Image
            Else
                mnuTour.Image = Nothing
                mnuTour.Text = "Credit: " & TL
            End If
        End If
        Exit Sub
L0:     ErrorNotice(Err.Number, "Validation")
        Resume Next
    End Sub

    Public Sub MakeNumExp(ByVal NumCredit As Short, ByVal NewID As String)
        On Error GoTo L0
        Dim rk As Microsoft.Win32.RegistryKey
        ' When no ID is given, one is drawn from 10000000 + NumCredit up to 99999999. For example,
        ' with 5 credits the lowest possible ID is 10000005.
        If Trim(NewID) = "" Then
            Randomize()
            ' An 8-digit ID#, so the count less the credits keeps the 8 digits that Scramble works on.
            NewID = CStr(CInt(Int(Rnd() * (90000000 - NumCredit)) + 10000000 + NumCredit))
        End If
        hidenum = Trim(NewID)
        ' The second value stores ID less credits, padded to 8 characters. Validation subtracts
        ' its unscrambled number from the ID again, which gives back NumCredit.
        BackHideNum = Scramble((Val(hidenum) - NumCredit).ToString().PadLeft(8, " "c), True)
        ' CreateSubKey opens the key, or makes it when it is missing, so both values are always
        ' written.
        rk = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & OLEKey)
        rk.SetValue("SoftCode", hidenum) : rk.Close()
        rk = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & Module1.e)
        rk.SetValue("Bitmap", BackHideNum) : rk.Close()
        ' SOFTIDV3 and TL are set here directly, so the new state holds without running Validation
        ' again.
        SOFTIDV3 = Val(hidenum)
        TL = NumCredit
        Exit Sub
L0:     ErrorNotice(Err.Number, "MakeNumExp")
        Resume Next
    End Sub

#End Region

#Region "Menus"

    Public Sub mnuPrefer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrefer.Click
        frmSettings.ShowDialog()
    End Sub

    Private Sub mnuTourSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTourSetup.Click
        ' One tour setup window is reused and brought to the front. A new one is made only when
        ' none exists or the last one was closed and disposed.
        If frmtour Is Nothing OrElse frmtour.IsDisposed Then frmtour = New frmMemTour
        frmtour.Show()
        frmtour.BringToFront()
    End Sub

    Private Sub mnuOpenTour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenTour.Click
        OpenTour("")
    End Sub

    Private Sub mnuOrgInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOrgInfo.Click
        frmHall.ShowDialog()
        ' Its Load fills the country and state lists: the next opening starts from a new window.
        frmHall.Dispose()
    End Sub

    Private Sub mnuRRSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRRSettings.Click
        ' Opens only while a round robin (Tsingle 5) is open or simulated; otherwise the message
        ' is shown and nothing opens.
        If Tour.Tsingle <> 5 Or Not (TourON() Or TourSim()) Then RC = MsgBox("No open Round-Robin.", MsgBoxStyle.OkOnly, GameName) : Exit Sub
        RRsheet.Show()
    End Sub

    Private Sub mnuDataDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDataDir.Click
        Try
            ' When the folder cannot be opened, its path is shown in a message instead.
            Process.Start(GamePath & DataPath)
        Catch
            RC = MsgBox("Data directory: " & GamePath & DataPath, MsgBoxStyle.OkOnly, GameName)
        End Try
    End Sub

    Private Sub mnuPlayerDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPlayerDB.Click
        SQLbase.ShowDialog()
    End Sub

    ' "Select Player..." (top-left of the bracket while a bye is open, or while a CHIP session is in progress): the
    ' player database for a late entry, whose Late Entry button stages the loaded player here; the X drops the staged one.
    ' A CHIP late entry, once confirmed ("Signing up player..."), is signed up at once: he takes the next Tour line with
    ' his chips, goes to the back of the waiting line and takes an open seat. In a round robin a click on the staged
    ' player's cue ball confirms his entry (RobinLate).
    Private Sub lblGuyLate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGuyLate.Click
        ' In a round robin whose TRaceArr(3, 1) is 0, a click on a staged player goes to RobinLate
        ' and no database is opened.
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 0 And Val(lblGuyLate.Tag) > 0 Then RobinLate() : Exit Sub
        ' PickLate and the visible Late Entry button let the database dialog stage a player by
        ' setting lblGuyLate's text and Tag.
        PickLate = True
        SQLbase.cmdLate.Visible = True
        SQLbase.ShowDialog()
        ' Outside a CHIP session, or when nothing was staged, the player stays staged for a drag
        ' onto a bye.
        If Not ChipSession() Or Val(lblGuyLate.Tag) = 0 Then Exit Sub
        ' EnterLateRegistration holds the staged player only while RegisterMe runs, and is put
        ' back to 0 right after.
        EnterLateRegistration = Val(lblGuyLate.Tag)
        SQLbase.RegisterMe()
        EnterLateRegistration = 0
        Dim L As Short = LineOf(lblGuyLate.Text)
        ' When LineOf cannot find the alias, it gives 0: the player is not listed, queued or
        ' seated, but the staging is still cleared and the tour saved.
        If L > 0 Then LoadPlayList(L, False) : ChipLine.Add(Trim(lblGuyLate.Text)) : ChipSeat()
        labMiddleRobInfo.Text = KeepLabMid : labMiddleRobInfo.ForeColor = Color.White
        Cursor = Cursors.Default
        TimerTemp_Tick(Nothing, Nothing)
        ' Called directly to clear the staged player once he is signed up.
        lblKillLate_Click(Nothing, Nothing)
        SaveTour(False, False, False)
    End Sub

    Private Sub lblKillLate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblKillLate.Click
        lblGuyLate.Text = "Select Player..."
        ' A Tag of 0 is the "nothing staged" state that every other handler tests with Val(Tag) >
        ' 0.
        lblGuyLate.Tag = 0
        lblKillLate.Visible = False
        PickLate = False
    End Sub

    ' The staged alias is dragged onto an open bye; once confirmed, RegisterMe writes him to the next Tour line
    ' (EnterLateRegistration) and he takes the bye's place, whose later bye results are undone and redone.
    Private Sub lblGuyLate_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblGuyLate.MouseDown
        ' A drag can start only when a player is staged and the tour is not a round robin. It
        ' carries the alias text, which the drop targets compare with lblGuyLate.
        If Val(lblGuyLate.Tag) > 0 And Tour.Tsingle <> 5 Then lblGuyLate.DoDragDrop(lblGuyLate.Text, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Not tied to a control with Handles, so it is attached to the drop labels elsewhere. Only
    ''' text equal to the staged alias is accepted.
    ''' </summary>
    Private Sub Late_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) AndAlso CStr(e.Data.GetData(DataFormats.Text)) = lblGuyLate.Text Then e.Effect = DragDropEffects.Move
    End Sub

    Private Sub Late_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        ' The target slot is read from the label's name, from the tenth character on.
        Dim s As Short = Val(Mid(CType(sender, Label).Name, 10)), L As String = lblGuyLate.Text
        ' Both checks are made again on drop, because staging can change between the drag and the
        ' drop.
        If Val(lblGuyLate.Tag) = 0 Or CStr(e.Data.GetData(DataFormats.Text)) <> L Then Exit Sub
        If Not LateOpen(s) Then
            RC = MsgBox("Drop " & L & " on an available " & ByeName & " of the first round.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        RC = MsgBox("Enter " & L & " in place of this " & ByeName & "?  Remember to collect Entry fee!", MsgBoxStyle.YesNo, GameName)
        If RC <> MsgBoxResult.Yes Then Exit Sub
        EnterLateRegistration = Val(lblGuyLate.Tag)
        SQLbase.RegisterMe()
        EnterLateRegistration = 0
        ' If registration did not produce a Tour line, the bracket is left untouched.
        If LineOf(L) = 0 Then Exit Sub
        ' The bye is undone before the name is placed, and Arrive is called after it, so the new
        ' player is handled in that slot.
        UnBye(s)
        PlayRoot(s).Text = L
        Arrive(s)
        LoadPlayList(LineOf(L), False)
        lblKillLate_Click(Nothing, Nothing)
        ' Bracket redraws with the new player before the tour is saved.
        Bracket(True, False)
        SaveTour(False, False, False)
    End Sub

    Private Sub mnuFindPlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFindPlayer.Click
        frmFindPlayer.ShowDialog()
    End Sub

    Private Sub mnuAttend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAttend.Click
        CheckInFromPool = True
        frmAttend.ShowDialog()
        CheckInFromPool = False
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        frmPrint.SetItems(0)
    End Sub

    Private Sub mnuWebPub_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWebPub.Click
        frmIFrame.ShowDialog()
    End Sub

    Private Sub mnuUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUpload.Click
        UptourClick(False)
    End Sub

    Private Sub mnuAdvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdvert.Click
        NewBanner.ShowDialog()
    End Sub

    Private Sub mnuTDblog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTDblog.Click
        frmTDblog.ShowDialog()
    End Sub

    Private Sub mnuPoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPoints.Click
        frmPoints.LoadHistory()
    End Sub

    Private Sub mnuHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHistory.Click
        ' A blank alias, or a cancelled InputBox, which returns "", opens nothing.
        Dim TheAlias As String = Trim(InputBox("Player alias:", GameName & " / Player's History"))
        If TheAlias <> "" Then frmHistory.LoadHistory(TheAlias)
    End Sub

    Private Sub mnuCompiler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCompiler.Click
        compiler.ShowDialog()
    End Sub

    Private Sub mnuImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        FrmInData.ShowDialog()
    End Sub

    Private Sub mnuWheel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWheel.Click
        frmWheel.ShowDialog()
    End Sub

    Private Sub mnuRoundRobin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRoundRobin.Click
        frmRoundRobin.ShowDialog()
    End Sub

    Private Sub mnuDoCall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDoCall.Click
        frmDoCall.Show()
    End Sub

    Private Sub mnuEloConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEloConv.Click
        frmFennerenRating.ShowDialog()
    End Sub

    Private Sub mnuEloStanding_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEloStanding.Click
        frmELOselect.ShowDialog()
    End Sub

    Private Sub mnuBackupElo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBackupElo.Click
        ELOlog3yearsCut(True, True)
        ' The backup's path (ForBackup) leaves its wait window to the caller.
        frmWait.Dispose()
    End Sub

    Private Sub mnuRetrieveElo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRetrieveElo.Click
        RetrieveEloBU(True)
    End Sub

    Private Sub mnuEloControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEloControl.Click
        frmELOControl.ShowDialog()
    End Sub

    ' The FargoRate bullet of the status bar opens the submission check of the event.
    Private Sub labFBullet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labFBullet.Click
        ' FromPoolBulletClick is set only while the check runs, and cleared after it.
        FromPoolBulletClick = True
        Fargo.Show()
        Fargo.QuickCheckStatus(True, False, False, False)
        FromPoolBulletClick = False
    End Sub

    Private Sub mnuSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSMS.Click
        SMS.ShowDialog()
    End Sub

    Private Sub mnuHelpTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpTopics.Click
        ' Topics is set before HelpMe, whose default text names it.
        Topics = "index.html"
        HelpMe()
    End Sub

    Private Sub mnuResetTips_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuResetTips.Click
        Dim i As Short
        ' Clears tip flags 1 to 29 in both the settings and DidYouSee, then saves them so the
        ' change lasts.
        For i = 1 To 29
            Setting.LearnFlag(i) = False
            DidYouSee(i) = False
        Next
        SaveSettings(False)
        RC = MsgBox("All tips will show again.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub mnuWhatsNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWhatsNew.Click
        FargoNews.ShowDialog()
    End Sub

    Private Sub mnuContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContact.Click
        ReachUs.ShowDialog()
    End Sub

    Private Sub mnuReview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReview.Click
        frmReview.ShowDialog()
    End Sub

    Private Sub mnuWarning_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWarning.Click
        frmWarning.ShowDialog()
    End Sub

    Private Sub mnuMyMembership_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMyMembership.Click
        ShowMemberForm()
    End Sub

    Private Sub mnuMember_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMember.Click
        frmMember.ShowDialog()
    End Sub

#End Region

#Region "Helpers"

    Public Function CapIt(ByVal CapMe As String) As String
        Return SQLbase.CapIt(CapMe)
    End Function

    ''' <summary>
    ''' Takes the band k from EloToSKA and adds tenths inside it by straight-line interpolation. A
    ''' band of 10 or more gives 100, and a rating at or below band 1's floor gives 10. For example,
    ''' if SKAtoElo(4) is 1600 and SKAtoElo(5) is 1700, a rating of 1650 gives 40 + Fix(5) = 45.
    ''' </summary>
    Public Function EloToNapa(ByVal TheElo As Short) As Short
        Dim k As Short = EloToSKA(TheElo)
        If k >= 10 Then Return 100
        If TheElo <= SKAtoElo(1) Then Return 10
        Return CShort(10 * k + Fix(10 * (TheElo - SKAtoElo(k)) / (SKAtoElo(k + 1) - SKAtoElo(k))))
    End Function

    Public Function EloToSKA(ByVal TheElo As Short) As Short
        Dim k As Short
        ' Returns the highest band from 10 down to 2 whose SKAtoElo threshold the rating reaches.
        ' A rating below all of them falls to 1.
        For k = 10 To 2 Step -1
            If TheElo >= SKAtoElo(k) Then Return k
        Next
        Return 1
    End Function

    Public Function FixC(ByVal TheText As Object) As Double
        ' Numbers are returned as they are. Any other value is cleaned as text and read with Val,
        ' which takes the leading number and gives 0 for empty text.
        If TypeOf TheText Is Double Or TypeOf TheText Is Single Or TypeOf TheText Is Decimal Or TypeOf TheText Is Integer Or TypeOf TheText Is Short Then Return CDbl(TheText)
        Dim s As String = Trim(CStr(TheText))
        If DolSign <> "" Then s = s.Replace(DolSign, "")
        ' Currency signs, percent signs, spaces and Chr(160) are removed before the digits are
        ' read.
        s = s.Replace("$", "").Replace("%", "").Replace(" ", "").Replace(Chr(160), "")
        ' In Comma mode, dots are thousands separators and the comma is the decimal point:
        ' "1.234,50" becomes 1234.5. Otherwise commas are dropped: "1,234.50" also becomes 1234.5.
        If Comma Then
            s = s.Replace(".", "").Replace(",", ".")
        Else
            s = s.Replace(",", "")
        End If
        Return Val(s)
    End Function

    Public Function GetEnd(ByVal TheName As String) As String
        Dim s As String = Trim(TheName)
        ' Returns the text after the last space, so "Ann Lee Smith" gives "Smith"; a name with no
        ' space comes back whole.
        If InStrRev(s, " ") > 0 Then s = Mid(s, InStrRev(s, " ") + 1)
        Return s
    End Function

    Public Function makeNum(ByVal ddMMyy As String, ByVal b As Boolean) As Integer
        Dim D As Date
        ddMMyy = Trim(ddMMyy)
        ' Only six digits are accepted. The year is read as 2000 to 2099, and an impossible date
        ' such as "310299" gives 0.
        If Len(ddMMyy) <> 6 Or Not IsNumeric(ddMMyy) Then Return 0
        Try
            D = New Date(2000 + Val(Mid(ddMMyy, 5, 2)), Val(Mid(ddMMyy, 3, 2)), Val(Mid(ddMMyy, 1, 2)))
        Catch
            Return 0
        End Try
        ' Day 1 is 1 Jan 2000. For example, "150300" gives 31 + 29 + 14 + 1 = 75.
        Return CInt((D - New Date(2000, 1, 1)).TotalDays) + 1
    End Function

    Public Function ReturnGame() As String
        Return Module2.ReturnGame()
    End Function

    ' Writes the expiry day in the form CheckExpiry reads back from "mexpiry".
    Public Function ShootNumber(ByVal ExpiryDay As Integer, ByVal forme As Boolean, Optional ByVal b3 As Boolean = False) As String
        Dim Pre As String
        Randomize()
        ' A four-digit prefix whose first digit is never 0.
        Pre = CStr(Int(Rnd() * 9) + 1) & Format(Int(Rnd() * 1000), "000")
        ' 0, 3400 and 9999 are written as four decimal digits. Any other day is written as hex
        ' padded to four, so 1234 becomes "04D2".
        If ExpiryDay = 0 Or ExpiryDay = 3400 Or ExpiryDay = 9999 Then
            Return Scramble(Pre & Format(ExpiryDay, "0000"), forme)
        End If
        Return Scramble(Pre & Hex(ExpiryDay).PadLeft(4, "0"c), forme)
    End Function

    Public Function UniStr() As String
        Randomize()
        ' A 15-character string: the timestamp to the second followed by three random digits.
        Return Format(Now, "yyMMddHHmmss") & Format(Int(Rnd() * 1000), "000")
    End Function

    ' No offline access code is accepted: no code value decodes to a match.
    Public Function UnscrambleAccess(ByVal TheCode As String) As String
        Return ""
    End Function

#End Region

End Class
