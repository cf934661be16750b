' Fills the settings dialog when it opens. The load handler positions and titles the form, copies
' payout tables into working arrays, and reads the stored settings, writing defaults first if none
' exist. It then transfers each stored flag, index and number onto checkboxes, radio buttons,
' combo boxes and track bars. LoadingSet and SkipCode stay True while the controls are being set
' and are cleared before the form fades in. For colour styles 6 and above, SetPicSS builds the
' swatch images from Pool.ImageList3 at an offset taken from the style.
Option Strict Off
Option Explicit On
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    ' START FORM---------------------------------------------------------
    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim s As Short
        Dim P As Short

        ' LoadingSet stays True for the whole load and is cleared only just before FadeIn at the
        ' end.
        LoadingSet = True

        ' Centres the form horizontally and puts it a third of the way down the main area. For
        ' example, PrimeWidth 1000 and Width 600 give Left 200; a negative Top is clamped to 0.
        Left = CInt(((PrimeWidth) - Width) / 2)
        Top = CInt(((PrimeHeight) - Height) / 3)
        If Top < 0 Then Top = 0

        Icon = Pool.Icon
        Text = MeText & " / Settings and Defaults"
        Label17.Text = "(Rounded to nearest " & DolSign & "5)"
        LabREADME.Visible = True
        ' chkFRenable is greyed out when FarGO_ON is off, but its checked state is still loaded
        ' from LearnFlag(35) further down.
        If Not FarGO_ON Then chkFRenable.Enabled = False
        LabResetDefault.Text = "Reset to " & GameName & " default"
        If NewWinUpOption Then
            picHelp41.Visible = True
            chkMoveWinUp.Visible = True
        End If

        ' PictureBox3 is laid exactly over PictureBox1, and only one of the two is made visible,
        ' depending on UserFileLogged.
        PictureBox3.Left = PictureBox1.Left
        PictureBox3.Top = PictureBox1.Top
        If UserFileLogged Then
            PictureBox3.Visible = True
        Else
            PictureBox1.Visible = True
        End If


        chkTabScroll.Text = "Do not auto-scroll " & GameApparatus & "s"

        txtAI1.Text = Trim(Setting.Hrules(1))
        txtAI2.Text = Trim(Setting.Hrules(2))
        txtAI3.Text = Trim(Setting.Hrules(3))
        txtAI4.Text = Trim(Setting.Hrules(4))
        txtAI5.Text = Trim(Setting.Hrules(5))

        txtAuction.Text = Trim(MyHall.HdatePosted)

        ' Copies MyHall's 17 by 8 payout table and Newset's 12 by 12 array element by element into
        ' form-level arrays before LoadPayout and LoadCommon run.
        SprizeAll = MyHall.PrizeAll
        For P = 1 To 17
            For s = 1 To 8
                SDblTable(P, s) = MyHall.PayOut(P, s)
            Next s
        Next P
        For P = 1 To 12
            For s = 1 To 12
                CHIPTable(P, s) = Newset.PayoutArray1(P, s)
            Next s
        Next P
        LoadPayout()
        LoadCommon()


        Label20.Visible = (TodayNum < 9649)

        ' In a tournament or simulation, the payout option comes from the tour. Tsingle = 1
        ' selects RB1, TRaceArr(3,1) = 1 together with a nonzero TRaceArr(3,2) selects RB3, and
        ' anything else selects RB2. Outside tournaments, a nonzero PayoutOptionPref of 1 to 3
        ' picks the matching button, other nonzero values check none, and zero falls back to RB2.
        If Pool.TourON Or Pool.TourSim Then
            If Tour.Tsingle = 1 Then
                RB1.Checked = True
            Else
                If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) Then
                    RB3.Checked = True
                Else
                    RB2.Checked = True
                End If
            End If
        ElseIf PayoutOptionPref Then
            Select Case PayoutOptionPref
                Case 1
                    RB1.Checked = True
                Case 2
                    RB2.Checked = True
                Case 3
                    RB3.Checked = True
            End Select
        Else
            RB2.Checked = True
        End If
        ' Pads to two integer digits and one decimal, so 7.5 shows as "07.5".
        txtPerP.Text = Format(SprizeAll, "00.0")

        ' Item order must match stored BackCol indices: seven picture tags at 0 to 6, five named
        ' backgrounds at 7 to 11, then picBack7 to picBack15 at 12 to 20.
        cmbback.Items.Add(Pool.picBack0.Tag)
        cmbback.Items.Add(Pool.picBack1.Tag)
        cmbback.Items.Add(Pool.picBack2.Tag)
        cmbback.Items.Add(Pool.picBack3.Tag)
        cmbback.Items.Add(Pool.picBack4.Tag)
        cmbback.Items.Add(Pool.picBack5.Tag)
        cmbback.Items.Add(Pool.picBack6.Tag)


        cmbback.Items.Add("Black Background")
        cmbback.Items.Add("Green Gradient")
        cmbback.Items.Add("Dark Red Gradient")
        cmbback.Items.Add("Magenta Gradient")
        cmbback.Items.Add("Slate Gray Gradient")
        cmbback.Items.Add(Pool.picBack7.Tag)
        cmbback.Items.Add(Pool.picBack8.Tag)
        cmbback.Items.Add(Pool.picBack9.Tag)
        cmbback.Items.Add(Pool.picBack10.Tag)
        cmbback.Items.Add(Pool.picBack11.Tag)
        cmbback.Items.Add(Pool.picBack12.Tag)
        cmbback.Items.Add(Pool.picBack13.Tag)
        cmbback.Items.Add(Pool.picBack14.Tag)
        cmbback.Items.Add(Pool.picBack15.Tag)
        cmbback.SelectedIndex = Setting.BackCol

        cmbExceed.Items.Add("once")
        cmbExceed.Items.Add("twice")
        cmbExceed.Items.Add("3 times")

        ' Loads stored settings. If the Exist marker is not 999, defaults are loaded and saved at
        ' once, so the controls below always read a complete record.
        GetSettings(True)
        If Not Setting.Exist = 999 Then
            LoadDefaultSettings()
            SaveSettings(True)
        End If

        ' LearnFlags 49 and 50 together encode once, twice or 3 times. The pairing 49 False with
        ' 50 True matches no branch and leaves cmbExceed without a selection.
        If Setting.LearnFlag(49) = False And Setting.LearnFlag(50) = False Then
            cmbExceed.SelectedIndex = 0
        ElseIf Setting.LearnFlag(49) = True And Setting.LearnFlag(50) = False Then
            cmbExceed.SelectedIndex = 1
        ElseIf Setting.LearnFlag(49) = True And Setting.LearnFlag(50) = True Then
            cmbExceed.SelectedIndex = 2
        End If

        chkGotOff.Checked = IIf(Setting.NotPassive, True, False)
        chkAlready.Checked = IIf(Setting.AlreadyTable, True, False)
        chkAutoAnnounce.Checked = IIf(Setting.Announce, True, False)
        chkTabScroll.Checked = IIf(Setting.MiscBool(1), True, False)
        chkLineUp.Checked = IIf(Setting.MiscBool(2), True, False)
        chkAlias.Checked = IIf(Setting.MiscBool(12), True, False)

        chkWEBdat.Checked = IIf(Setting.LearnFlag(30), True, False)
        chkResetDispatch.Checked = IIf(Setting.LearnFlag(32), True, False)
        chkEloMonitorStop.Checked = IIf(Setting.LearnFlag(38), True, False)
        chkPacing.Checked = IIf(Setting.LearnFlag(39), True, False)
        chkBuyBack.Checked = IIf(Setting.LearnFlag(41), True, False)
        chkUploadFullName.Checked = IIf(Setting.LearnFlag(42), True, False)
        chkFRenable.Checked = IIf(Setting.LearnFlag(35), True, False)
        chkShowBid.Checked = IIf(Setting.LearnFlag(44), True, False)
        chkDatBack.Checked = IIf(Setting.LearnFlag(45), True, False)

        chkCHIPInaRow.Checked = IIf(Newset.ShortVar(9) = 1, True, False)
        chkCHIPbacktoback.Checked = IIf(Newset.ShortVar(11) = 1, True, False)
        chkMoveWinUp.Checked = IIf(Newset.ShortVar(14) = 1, True, False)
        chkCHIPcount.Checked = IIf(Newset.ShortVar(15) = 1, True, False)
        chkCHIPRoundUp.Checked = IIf(Newset.ShortVar(19) = 1, True, False)

        ' Inverted mapping: chkAVG is checked when ShortVar(28) is 0.
        chkAVG.Checked = IIf(Newset.ShortVar(28) = 0, True, False)

        chkDon.Text = "Show " & GameApparatus & " timers’ readings on bracket."
        chkDon.Checked = IIf(Newset.ShortVar(25) = 1, True, False)

        If MySMSadvanced Then
            ' The auto-text box is left transparent when ShortVar(18) is more than 30 past
            ' TodayNum, otherwise tinted Peru. With TodayNum 100, a value of 131 gives transparent
            ' and 130 gives Peru.
            chkAutoText.BackColor = IIf(Newset.ShortVar(18) > TodayNum + 30, System.Drawing.Color.Transparent, System.Drawing.Color.Peru)
            chkAutoText.Enabled = chkAutoAnnounce.Checked
            chkAutoText.Checked = IIf(Newset.ShortVar(16) = 1, True, False)
        Else
            chkAutoText.BackColor = System.Drawing.Color.Transparent
            chkAutoText.Checked = False
            ' Without the advanced SMS option, auto-text is forced off in the stored settings as
            ' well as on the form.
            Newset.ShortVar(16) = 0
            chkAutoText.Enabled = False
            If MySMSHideAuto Then
                chkAutoText.Visible = False
                Label19.Visible = False
                labVidSMS.Visible = False
            End If
        End If

        ' ShortVar(8) selects exactly one of three table checkboxes. Any value other than 1 to 3
        ' is rewritten to 2.
        Select Case Newset.ShortVar(8)
            Case 1
                ckTable1.Checked = True
                ckTable2.Checked = False
                ckTable3.Checked = False
            Case 2
                ckTable1.Checked = False
                ckTable2.Checked = True
                ckTable3.Checked = False
            Case 3
                ckTable1.Checked = False
                ckTable2.Checked = False
                ckTable3.Checked = True
            Case Else
                Newset.ShortVar(8) = 2
                ckTable1.Checked = False
                ckTable2.Checked = True
                ckTable3.Checked = False
        End Select

        chkLetter.Checked = IIf(Setting.MiscBool(19) = True, True, False)
        chkModMix.Checked = IIf(Setting.MiscBool(20) = True, True, False)
        chkFast.Checked = IIf(Setting.MiscBool(3) = True, True, False)
        chkTime.Checked = IIf(Setting.MiscBool(4) = True, True, False)
        chkMDay.Checked = IIf(Setting.MiscBool(6) = True, True, False)
        chkInfo.Checked = IIf(Setting.MiscBool(16) = True, True, False)
        chkSched.Checked = IIf(Setting.SchedOn = True, True, False)
        chkJoePic.Checked = IIf(Setting.MiscBool(9) = True, True, False)
        chkJoeFlag.Checked = IIf(Setting.MiscBool(13) = True, True, False)
        chkTB.Checked = IIf(Setting.MiscBool(14) = True, True, False)
        ' These options are disabled after their checked states were set, so they still display
        ' stored values.
        If Not UserFileLogged Then
            chkDatBack.Enabled = False
            chkJoePic.Enabled = False
            chkJoeFlag.Enabled = False
            chkWEBdat.Enabled = False
            chkAutoText.Enabled = False
        End If

        chkConfirm.Checked = IIf(Setting.Confirm, True, False)
        chkKO.Checked = IIf(Setting.DKO, True, False)


        chkPlaySound.Checked = IIf(Setting.SoundOn = True, True, False)
        chkSbleepdispatch.Checked = IIf(Setting.BleepAnnounce = True, True, False)
        chkSapplause.Checked = IIf(Setting.Applause = True, True, False)
        chkSbuzzexceed.Checked = IIf(Setting.Buzzer = True, True, False)

        ' The track bar holds ScrollSpeed divided by 25. A speed of 250 becomes 10, and the result
        ' must lie within the track bar's range or the assignment throws.
        TBspeed1.Value = Setting.ScrollSpeed / 25
        ' A stored interval of 0 is replaced with 10 seconds before it reaches the track bar and
        ' the label.
        If Newset.ShortVar(5) = 0 Then Newset.ShortVar(5) = 10
        TBspeed2.Value = Newset.ShortVar(5)
        labAutoScrollSpeed.Text = "Bracket Auto-Scroll (" & TBspeed2.Value & " secs)"

        Dim OrigColor As System.Drawing.Color
        ' Rebuilds GridPos for all 511 PlayRoot entries from their current back colours. SchemeCol
        ' 5, 0, 1, 2, 3, 4 and 6 map to codes 1 to 7, and unmatched colours leave GridPos
        ' unchanged.
        For P = 1 To 511
            OrigColor = Pool.PlayRoot(P).BackColor
            If OrigColor = SchemeCol(5) Then
                Tour.GridPos(P) = 1
            ElseIf OrigColor = SchemeCol(0) Then
                Tour.GridPos(P) = 2
            ElseIf OrigColor = SchemeCol(1) Then
                Tour.GridPos(P) = 3
            ElseIf OrigColor = SchemeCol(2) Then
                Tour.GridPos(P) = 4
            ElseIf OrigColor = SchemeCol(3) Then
                Tour.GridPos(P) = 5
            ElseIf OrigColor = SchemeCol(4) Then
                Tour.GridPos(P) = 6
            ElseIf OrigColor = SchemeCol(6) Then
                Tour.GridPos(P) = 7
            End If
        Next P

        ' SkipCode stays True while the style radio buttons and the combo boxes below are set, and
        ' is cleared before Apply is disabled.
        SkipCode = True


        ' GameStyle 0 to 13 checks the matching radio button; any other value checks none.
        If (Setting.GameStyle = 0) Then
            RadioButton0.Checked = True
        ElseIf (Setting.GameStyle = 1) Then
            RadioButton1.Checked = True
        ElseIf (Setting.GameStyle = 2) Then
            RadioButton2.Checked = True
        ElseIf (Setting.GameStyle = 3) Then
            RadioButton3.Checked = True
        ElseIf (Setting.GameStyle = 4) Then
            RadioButton4.Checked = True
        ElseIf (Setting.GameStyle = 5) Then
            RadioButton5.Checked = True
        ElseIf (Setting.GameStyle = 6) Then
            RadioButton6.Checked = True
        ElseIf (Setting.GameStyle = 7) Then
            RadioButton7.Checked = True
        ElseIf (Setting.GameStyle = 8) Then
            RadioButton8.Checked = True
        ElseIf (Setting.GameStyle = 9) Then
            RadioButton9.Checked = True
        ElseIf (Setting.GameStyle = 10) Then
            RadioButton10.Checked = True
        ElseIf (Setting.GameStyle = 11) Then
            RadioButton11.Checked = True
        ElseIf (Setting.GameStyle = 12) Then
            RadioButton12.Checked = True
        ElseIf (Setting.GameStyle = 13) Then
            RadioButton13.Checked = True
        End If

        panInfo.Left = CInt(((Me.Width) - panInfo.Width) / 2)
        panInfo.Top = CInt(((Me.Height) - panInfo.Height) / 3)

        CurColOn = Setting.GameStyle
        ' Styles 0 to 5 paint the seven swatches with plain SchemeCol colours. From 6 up, images
        ' are used with offset (style - 6) * 3, so style 7 passes 3.
        If (CurColOn < 6) Then
            lblColor(0).BackColor = SchemeCol(0)
            lblColor(1).BackColor = SchemeCol(1)
            lblColor(2).BackColor = SchemeCol(2)
            lblColor(3).BackColor = SchemeCol(3)
            lblColor(4).BackColor = SchemeCol(4)
            lblColor(5).BackColor = SchemeCol(5)
            lblColor(6).BackColor = SchemeCol(6)
        Else
            SetPicSS(CShort((CurColOn - 6) * 3))
        End If

        cmbODDS.Items.Add("50/50 (" & TopODDSname(0) & ")")
        cmbODDS.Items.Add("55/45 (" & TopODDSname(1) & ")")
        cmbODDS.Items.Add("60/40 (" & TopODDSname(2) & ")")
        cmbODDS.Items.Add("65/35 (" & TopODDSname(3) & ")")
        cmbODDS.Items.Add("70/30 (" & TopODDSname(4) & ")")
        cmbODDS.Items.Add("75/25 (" & TopODDSname(5) & ")")
        ' The six odds entries are indexed MemExp + 2, so MemExp -2 selects "50/50" and 0 selects
        ' "60/40".
        cmbODDS.SelectedIndex = Setting.MemExp + 2

        cmbVolatility.Items.Add("1")
        cmbVolatility.Items.Add("2")
        cmbVolatility.Items.Add("3")
        cmbVolatility.Items.Add("4")
        cmbVolatility.Items.Add("5")
        cmbVolatility.Items.Add("6")
        For s = 2 To 10
            cmbInRow.Items.Add(Trim(Str(s)))
        Next s
        ' Volatility is clamped to 1 to 6 before being turned into index 0 to 5.
        If Newset.ShortVar(1) < 1 Then Newset.ShortVar(1) = 1
        If Newset.ShortVar(1) > 6 Then Newset.ShortVar(1) = 6
        cmbVolatility.SelectedIndex = Newset.ShortVar(1) - 1
        ' cmbInRow lists 2 to 10, so a stored value of 2 maps to index 0. Unlike volatility, it is
        ' not clamped first.
        cmbInRow.SelectedIndex = Newset.ShortVar(10) - 2

        ' ProCut 1 to 10 selects the matching rating, and 11 selects "NONE".
        cmbSkill.Items.Add(WRating(1))
        cmbSkill.Items.Add(WRating(2))
        cmbSkill.Items.Add(WRating(3))
        cmbSkill.Items.Add(WRating(4))
        cmbSkill.Items.Add(WRating(5))
        cmbSkill.Items.Add(WRating(6))
        cmbSkill.Items.Add(WRating(7))
        cmbSkill.Items.Add(WRating(8))
        cmbSkill.Items.Add(WRating(9))
        cmbSkill.Items.Add(WRating(10))
        cmbSkill.Items.Add("NONE")
        cmbSkill.SelectedIndex = Setting.ProCut - 1

        SkipCode = False
        ' Apply starts disabled once every control shows the stored values.
        cmdApply.Enabled = False
        Pool.Cursor = System.Windows.Forms.Cursors.Default
        ' Pending window messages are processed before the fade-in starts.
        System.Windows.Forms.Application.DoEvents()
        LoadingSet = False
        FadeIn(Me)
    End Sub

    ''' <summary>
    ''' Builds seven 86 by 13 swatch bitmaps from Pool.ImageList3 and hands them to lblColor in
    ''' label order 0, 1, 5, 6, 2, 3, 4. Images 0 to 3 are fixed, and images 4 to 6 are shifted by
    ''' OffCol, so an offset of 3 uses images 7 to 9.
    ''' </summary>
    Private Sub SetPicSS(ByVal OffCol As Short)
        Dim Pad As Short
        Dim P As Short
        Dim DecCol As Short
        Dim dumbb As System.Drawing.Graphics
        Dim SBIT1 As System.Drawing.Bitmap
        Dim SBIT2 As System.Drawing.Bitmap

        'COLORING BUTTONS------IMAGE LIST 3
        'in order ---->" &G &W &Y &R &B &G2


        P = 0
        DecCol = 0
        Do While P <= 6
            ' DecCol stays 0 for the first four swatches and becomes OffCol from the fifth onward.
            If P > 3 Then
                DecCol = OffCol
            End If
            SBIT1 = New System.Drawing.Bitmap(Pool.ImageList3.Images.Item(P + DecCol))

            SBIT2 = New System.Drawing.Bitmap(86, 13)
            dumbb = System.Drawing.Graphics.FromImage(SBIT2)
            ' Pad keeps its default of 0 here, so the source image is stretched to exactly 86 by
            ' 13.
            dumbb.DrawImage(SBIT1, 0, 0, SBIT2.Width + Pad, SBIT2.Height + Pad)
            ' The Graphics object and the source copy are disposed. SBIT2 is kept because the
            ' label now holds it as its image.
            dumbb.Dispose()
            SBIT1.Dispose()

            Select Case P
                Case 0
                    lblColor(0).Image = SBIT2
                Case 1
                    lblColor(1).Image = SBIT2
                Case 2
                    lblColor(5).Image = SBIT2
                Case 3
                    lblColor(6).Image = SBIT2
                Case 4
                    lblColor(2).Image = SBIT2
                Case 5
                    lblColor(3).Image = SBIT2
                Case 6
                    lblColor(4).Image = SBIT2
            End Select
            P = P + 1
        Loop

    End Sub


End Class
