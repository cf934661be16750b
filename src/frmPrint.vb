''' <summary>
''' Lets the user pick one hard-copy report from a set of radio buttons and hands it to a Pool
''' routine for printing, preview or HTML output. SetItems decides which options are enabled and
''' then shows the form modally. With a tournament open or simulated, the choices follow the
''' tournament's state; otherwise the form runs in blank-bracket mode (IsBlank), where the RMB and
''' CKX controls write Tour.TDefinition(6) and (7) and rebuild the bracket data through
''' SetModForPrint. The Preview, Print and HTML buttons set the shared BuildHTML and PreviewOnly
''' flags before calling CallReport, which acts on the checked option. The shared SkipCode flag
''' stops change handlers from reacting while the code sets controls itself, and closing the form in
''' blank mode resets the tournament values it changed.
''' </summary>
Public Class frmPrint
    ''' <summary>
    ''' True only from SetItems entering blank-bracket mode until FormClosing. It gates the RMB, CKX
    ''' and RBprtD handlers and the reset done on close.
    ''' </summary>
    Dim IsBlank As Boolean = False

    ''' <summary>
    ''' Saves the checkbox to Setting.MiscBool(5) and persists settings. The SkipCode guard keeps
    ''' frmPrint_Load's initial assignment of the box from triggering a save.
    ''' </summary>
    Private Sub chkHideAlias_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideAlias.CheckedChanged
        If Not SkipCode Then
            Setting.MiscBool(5) = chkHideAlias.Checked
            SaveSettings(False)
        End If
    End Sub

    ''' <summary>
    ''' MyOpt preselects a report when the matching option ends up enabled. With the default 0, no
    ''' MyOpt branch matches and the preselection made from tournament state stands. The call blocks
    ''' until the dialog closes, because it ends with ShowDialog.
    ''' </summary>
    Public Sub SetItems(Optional ByVal MyOpt As Short = 0)

        ' rbDum is checked first so later Checked assignments start from a neutral selection. If
        ' nothing else gets checked, rbDum stays selected and CallReport answers with its "Please
        ' select your report" message.
        rbDum.Checked = True
        ' In tournament mode every bracket and blank-bracket option is disabled first; the
        ' branches below re-enable only those that fit the current state.
        If Pool.TourON Or Pool.TourSim Then
            IsBlank = False
            RBprt0.Enabled = False
            RBprt1.Enabled = False
            RBprt3.Enabled = False
            RBprt4.Enabled = False
            RBprt5.Enabled = False
            RBprt16.Enabled = False
            RBprt17.Enabled = False
            RBprt19.Enabled = False
            RBprt20.Enabled = False
            RBprt21.Enabled = False
            RBprt22.Enabled = False
            ' The attendance option is offered only when the caller asked for it with MyOpt = 23.
            RBprt23.Enabled = (MyOpt = 23)

            ' The QR-code flyer option is enabled only when picQRcode.Tag equals 3.
            If Pool.picQRcode.Tag = 3 Then
                RBprt24.Enabled = True 'flyer QRcode with DB access
            Else
                RBprt24.Enabled = False 'flyer QRcode
            End If
            RBprt6.Enabled = True
            chkHideAlias.Enabled = True
            rbPRT13.Enabled = True

            If Tour.BreakPool = 1 Then
                RBprt7.Enabled = True
            Else
                RBprt7.Enabled = False
            End If

            ' Results and rank need Tstatus > 0. Without that, the plain flyer (RBprt9) becomes
            ' the default selection and results and rank stay disabled.
            If Tour.Tstatus > 0 Then
                RBprt2.Enabled = True
                RBprt8.Enabled = True
            Else
                RBprt9.Checked = True
                RBprt2.Enabled = False
                RBprt8.Enabled = False
            End If
            RBprt9.Enabled = True
            If Tour.Calcutta = 1 Then
                rbPRT10.Enabled = True
                rbPRT11.Enabled = True
            Else
                rbPRT10.Enabled = False
                rbPRT11.Enabled = False
            End If

            ' Both operands of And are converted to integers here. True (-1) And x yields x, so
            ' the test passes when TRaceArr(3, 1) is 1 and TRaceArr(3, 2) is nonzero. The same
            ' condition sends output to the CHIP routines in CallReport and RBprt_CheckedChanged,
            ' and it disables scheduling.
            If ((Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2)) Then
                rbPRT12.Enabled = False
            Else
                If Tour.EnableScheduling Then
                    rbPRT12.Enabled = True
                Else
                    rbPRT12.Enabled = False
                End If
            End If
            ' The caption is reset on every call because the Round-Robin branch below renames it
            ' to "Round Scheduling", and that text would otherwise stay on a later showing.
            rbPRT12.Text = "Match Scheduling"
            picPRT1.Visible = True
            ' Tsingle 5 splits on TRaceArr(3, 1): a value of 1 labels the page Open Session, any
            ' other value labels it Round-Robin and hides the scheduling help icon. In both cases
            ' the currently loaded session or round is preselected once Tstatus > 0.
            If Tour.Tsingle = 5 Then
                If Tour.TRaceArr(3, 1) = 1 Then
                    Label2.Text = "Open Session" 'single flight
                    rbPRT12.Text = "Match Scheduling"
                    RBprt22.Text = "Currently Loaded Session"
                    If Tour.Tstatus > 0 Then
                        RBprt22.Enabled = True
                        RBprt22.Checked = True
                    End If
                Else
                    Label2.Text = "Round-Robin"
                    RBprt22.Text = "Currently Loaded Round"
                    rbPRT12.Text = "Round Scheduling"
                    picPRT1.Visible = False
                    If Tour.Tstatus > 0 Then
                        RBprt22.Enabled = True
                        RBprt22.Checked = True
                    End If
                End If
            ElseIf Tour.Tsingle = 4 Then 'page for CHIP reports
                ' Bk picks the bracket size. Only the option(s) for that size are enabled and the
                ' first is checked; for 128 the second option is also enabled. A Bk outside 16,
                ' 32, 64 and 128 leaves all of these disabled.
                Select Case Bk
                    Case 128
                        RBprt20.Enabled = True
                        RBprt21.Enabled = True
                        RBprt20.Checked = True
                    Case 64
                        RBprt19.Enabled = True
                        RBprt19.Checked = True
                    Case 32
                        RBprt17.Enabled = True
                        RBprt17.Checked = True
                    Case 16
                        RBprt16.Enabled = True
                        RBprt16.Checked = True
                End Select
            Else
                Select Case Bk
                    Case 128
                        RBprt0.Enabled = True
                        RBprt1.Enabled = True
                        RBprt0.Checked = True
                    Case 64
                        RBprt3.Enabled = True
                        RBprt3.Checked = True
                    Case 32
                        RBprt4.Enabled = True
                        RBprt4.Checked = True
                    Case 16
                        RBprt5.Enabled = True
                        RBprt5.Checked = True
                End Select
            End If

            ' An explicit MyOpt overrides the defaults above, but only when its option is enabled.
            ' For example, MyOpt = 8 with Tstatus = 0 finds RBprt8 disabled, so RBprt9 stays
            ' checked. RBprt6 is always enabled in this branch, so it needs no check.
            If MyOpt = 6 Then
                RBprt6.Checked = True
            ElseIf MyOpt = 7 And RBprt7.Enabled Then
                RBprt7.Checked = True
            ElseIf MyOpt = 2 And RBprt2.Enabled Then
                RBprt2.Checked = True
            ElseIf MyOpt = 8 And RBprt8.Enabled Then
                RBprt8.Checked = True
            ElseIf MyOpt = 9 And RBprt9.Enabled Then
                RBprt9.Checked = True
            ElseIf MyOpt = 10 And rbPRT10.Enabled Then
                rbPRT10.Checked = True
            ElseIf MyOpt = 11 And rbPRT11.Enabled Then
                rbPRT11.Checked = True
            ElseIf MyOpt = 12 And rbPRT12.Enabled Then
                rbPRT12.Checked = True
            ElseIf MyOpt = 23 And RBprt23.Enabled Then
                RBprt23.Checked = True
            ElseIf MyOpt = 24 And RBprt24.Enabled Then
                RBprt24.Checked = True
            End If
            lblHead.Text = GameName + " Reports"
        Else
            ' Blank-bracket mode. Only the bracket-grid options are enabled, and GroupBox2 and
            ' chkNoSeed are made visible.
            IsBlank = True
            chkNoSeed.Visible = True
            Pool.Startup(True)
            lblHead.Text = GameName + " Reports / Blank Brackets"
            GroupBox2.Visible = True
            RBprt0.Enabled = True
            RBprt1.Enabled = True
            RBprt2.Enabled = False
            RBprt3.Enabled = True
            RBprt4.Enabled = True
            RBprt5.Enabled = True
            RBprt6.Enabled = False
            chkHideAlias.Enabled = False
            RBprt7.Enabled = False
            RBprt8.Enabled = False
            RBprt9.Enabled = False
            rbPRT10.Enabled = False
            rbPRT11.Enabled = False
            rbPRT12.Enabled = False
            rbPRT13.Enabled = False

            RBprt16.Enabled = True
            RBprt17.Enabled = True
            RBprt19.Enabled = True
            RBprt20.Enabled = True
            RBprt21.Enabled = True
            RBprt24.Enabled = False 'flyer QR code
        End If

        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Blank mode changes Tsingle through the radio-button handlers and TDefinition(6) and (7)
    ''' through RMB and CKX. Those values are cleared here so they do not carry over after the form
    ''' closes.
    ''' </summary>
    Private Sub frmPrint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If IsBlank Then
            Tour.Tsingle = 0 '**** and return to 11 x 17 default setting
            Tour.TDefinition(6) = 0
            Tour.TDefinition(7) = 0
        End If
        IsBlank = False
    End Sub

    ''' <summary>
    ''' The form is centred horizontally over Pool and placed a third of the way down Lheight. For
    ''' example, Lheight 900 and a form height of 300 give Top = 200. SkipCode wraps the checkbox
    ''' loads so their change handlers do not write settings back.
    ''' </summary>
    Private Sub frmPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Left = Pool.Left + (Pool.Width - Me.Width) / 2
        Me.Top = (Lheight - Me.Height) / 3
        Me.Icon = Pool.Icon
        Me.Text = MeText() + " / Hard Copy Reports"
        SkipCode = True
        chkHideAlias.Checked = Setting.MiscBool(5)
        chkLarge.Checked = Setting.MiscBool(10)
        SkipCode = False
        BuildHTML = False
        rbPRT10.Text = MyAuction + " Wagers"
        rbPRT11.Text = MyAuction + " Full Report"
        RBprt7.Text = Tour.Tweb + " Report"
        labModChart.Text = UCase(ModName)
    End Sub
    ''' <summary>
    ''' PreviewOnly is not read in this form; it is set before CallReport so the report routine sees
    ''' preview mode.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        BuildHTML = False
        PreviewOnly = True
        CallReport()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        BuildHTML = False
        PreviewOnly = False
        CallReport()
    End Sub

    ''' <summary>
    ''' The paper flags are cleared first so that only the layout chosen below is true. The ElseIf
    ''' chain acts on the first checked option it finds. If only rbDum is checked, the Else branch
    ''' asks the user to pick a report.
    ''' </summary>
    Private Sub CallReport()
        StrToPrintBU = ""
        Paper128Tabloid = False
        Paper128Legal = False
        Paper2x8x11_128 = False
        ' RBprt0 and RBprt1 call the same Grid128_8X14 and differ only in which paper flag is set
        ' (legal or tabloid); RBprt20 and RBprt21 do the same with Grid128MOD.
        If RBprt0.Checked Then
            BlkPrt = 128
            Paper128Legal = True
            Pool.Grid128_8X14()
        ElseIf RBprt1.Checked Then 'full 128
            BlkPrt = 128
            Paper128Tabloid = True
            Pool.Grid128_8X14()
        ElseIf RBprt2.Checked Then 'current player's rank 128
            ' Under the CHIP condition, rank goes to CHIPresultsOUT. Otherwise it needs an open or
            ' simulated tournament, and a message is shown when there is none.
            If (Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) Then
                Call Pool.CHIPresultsOUT(False, "", False)
            ElseIf Not Pool.TourON And Not Pool.TourSim Then
                RC = MsgBox("No open Tournament", MsgBoxStyle.OkOnly, GameName)
            Else
                Call Pool.RankPrint()
            End If
        ElseIf RBprt3.Checked Then 'blank 64
            BlkPrt = 64
            Call Pool.Grid64()
        ElseIf RBprt16.Checked Then
            BlkPrt = 16
            Pool.Grid16MOD()
        ElseIf RBprt17.Checked Then
            BlkPrt = 32
            Pool.Grid32MOD()
        ElseIf RBprt19.Checked Then
            BlkPrt = 64
            Pool.Grid64MOD()
        ElseIf RBprt20.Checked Then
            BlkPrt = 128
            Paper128Legal = True
            Pool.Grid128MOD()
        ElseIf RBprt21.Checked Then
            BlkPrt = 128
            Paper128Tabloid = True
            Pool.Grid128MOD()
        ElseIf RBprt22.Checked Then
            Pool.PRTRobin()
        ElseIf RBprt4.Checked Then 'blank 32
            BlkPrt = 32
            Pool.Grid32()
        ElseIf RBprt5.Checked Then
            BlkPrt = 16
            Pool.Grid16()
        ElseIf RBprt6.Checked Then 'Roster, ROSTER output
            ' BuildHTML is true only when arriving from butHTML_Click, which selects the HTML
            ' routine instead of the printer one.
            If BuildHTML Then
                Pool.RoosterHTMLout()
            Else
                Pool.PrintPlayList()
            End If
        ElseIf RBprt7.Checked Then 'bust report
            Call Pool.PrintBreak()
        ElseIf RBprt8.Checked Then 'results
            ' For printer output of round-robin results under scoring system 1, the user is told
            ' how the HTML and printer outputs differ before the report runs.
            If Not BuildHTML And (Tour.Tsingle = 5) And (TourRR.TScoringSystem = 1) Then
                RC = MsgBox("Use ""HTML"" to output results for current round only, but with full scorecards detail.  ""Printer"" prints results for all completed and active rounds, but without scorecard details.", MsgBoxStyle.OkOnly, GameName)
            End If
            If ((Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2)) Then
                Call Pool.CHIPOut(True, False, False, False)
            Else
                Call Pool.PrintResults(False)
            End If
        ElseIf RBprt24.Checked Then 'flyer QRcode with DB access
            Pool.QRcodeFlyer = True
            Pool.PrintFlyer()
        ElseIf RBprt9.Checked Then 'flyer
            Pool.QRcodeFlyer = False
            Pool.PrintFlyer()
        ElseIf rbPRT10.Checked Then
            Pool.ShortCalc()
        ElseIf rbPRT11.Checked Then
            Pool.PrintCalcDet()
        ElseIf rbPRT12.Checked Then
            If BuildHTML Then
                Pool.GetSchedString(True)
            Else
                Pool.PrintSchedule()
            End If
        ElseIf rbPRT13.Checked Then
            If BuildHTML Then
                Pool.RoosterContactHTML()
            Else
                Pool.PrintContact(False)
            End If
        ElseIf RBprt23.Checked Then
            If BuildHTML Then
                Pool.AttendanceHTMLout()
            Else
                Pool.PrintContact(True)
            End If
        Else
            RC = MsgBox("Please select your report using one of the above options.", MsgBoxStyle.OkOnly, GameName)
        End If

        ' HTML output closes the window, while print and preview leave it open for another report.
        If BuildHTML Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Any runtime error jumps to ERROR_HANDLER and is reported through ErrorNotice. A Cancel
    ''' answer or a link result of "X" ends the handler quietly, and the link is opened only when a
    ''' connection is detected.
    ''' </summary>
    Private Sub lblNeedReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNeedReport.Click
        On Error GoTo ERROR_HANDLER
        RC = MsgBox("If you think the new report would be of general interest and would benefit a majority of users, hit ""OK"" to link to our Support page, and describe the report in detail.  If approved we will add it to the next upgrade and get back to you as soon as available for download.", MsgBoxStyle.OkCancel, GameName)
        If RC = MsgBoxResult.Cancel Then Exit Sub
        Dim myWebLink As String
        myWebLink = BuildLinks("SUP")
        If myWebLink = "X" Then Exit Sub
        If IsConnectionAvailable() Then
            RunShellExecute("open", myWebLink, 0&, 0&, 1)
        Else
            RC = MsgBox("No Internet connection detected.  Unable to reach """ + PubWebName + """.  Check your connection and retry.", MsgBoxStyle.OkOnly, GameName)
        End If
        Exit Sub
ERROR_HANDLER:
        ErrorNotice(Err.Number, "lblNeedReport")
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Topics = "hardcopy.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub PicPRT1_Click(sender As Object, e As EventArgs) Handles picPRT1.Click
        RC = MsgBox("Schedule printing is available for all standard tournament format, with the exception of the CHIP format." + vbCrLf + vbCrLf +
                   "For Round-Robin, schedule printing outputs the contents of the column ""Session Game Time"" from the Round-Robin Settings window." + vbCrLf + vbCrLf +
                   "For Open Session, schedule printing outputs the content of the labels located to the left of each match (which can also be set in bulk using the column ""Session Game Time"" when selecting an handicap)" + vbCrLf + vbCrLf +
                   "(In all cases, you may also use Print Bracket to communicate scheduling data)", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub PicPRT2_Click(sender As Object, e As EventArgs) Handles picPRT2.Click
        RC = MsgBox("This option will be available once your tournament is published online.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    ''' <summary>
    ''' Saves the large-font setting. The font icon shows only when the setting is on and
    ''' labFont.Tag, set by RBprt_CheckedChanged for the selected report, is true.
    ''' </summary>
    Private Sub chkLarge_CheckedChanged(sender As Object, e As EventArgs) Handles chkLarge.CheckedChanged
        If Not SkipCode Then
            Setting.MiscBool(10) = chkLarge.Checked
            If Not Setting.MiscBool(10) Then
                labFont.Visible = False
            Else
                labFont.Visible = labFont.Tag
            End If
            SaveSettings(False)
        End If
    End Sub

    ''' <summary>
    ''' Each option raises CheckedChanged both when it is checked and when it is unchecked. The
    ''' Checked test makes the body run only for the newly selected one. Controls are then
    ''' recalculated from the full current selection, not from sender alone.
    ''' </summary>
    Private Sub RBprt_CheckedChanged(sender As Object, e As EventArgs) Handles RBprt0.CheckedChanged, RBprt1.CheckedChanged, RBprt2.CheckedChanged, RBprt3.CheckedChanged, RBprt4.CheckedChanged, RBprt5.CheckedChanged, RBprt6.CheckedChanged, RBprt7.CheckedChanged, RBprt8.CheckedChanged, RBprt9.CheckedChanged, rbPRT10.CheckedChanged, rbPRT11.CheckedChanged, rbPRT12.CheckedChanged, rbPRT13.CheckedChanged, RBprt16.CheckedChanged, RBprt17.CheckedChanged, RBprt19.CheckedChanged, RBprt20.CheckedChanged, RBprt21.CheckedChanged, RBprt22.CheckedChanged, RBprt23.CheckedChanged, RBprt24.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ' In blank mode, choosing an option resets Tsingle to 0. RBprtD_CheckedChanged, which
            ' handles RBprt16, 17, 19, 20 and 21 as well, sets Tsingle to 4 for those options.
            If IsBlank Then Tour.Tsingle = 0
            labFont.Tag = False
            ' Tag records whether the selected report prints in larger fonts: roster, results,
            ' both auction reports, the web report and contacts.
            If RBprt6.Checked Or RBprt8.Checked Or rbPRT10.Checked Or rbPRT11.Checked Or RBprt7.Checked Or rbPRT13.Checked Then
                labFont.Tag = True
            End If

            ' Under the CHIP condition, HTML is offered only for results and rank, and the Print
            ' and Preview buttons are hidden for those two below. Otherwise HTML is offered for
            ' results, roster, contacts and attendance.
            If ((Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2)) Then
                If RBprt8.Checked Or RBprt2.Checked Then
                    butHTML.Visible = True
                Else
                    butHTML.Visible = False
                End If
            Else
                If RBprt8.Checked Or RBprt6.Checked Or rbPRT13.Checked Or RBprt23.Checked Then
                    butHTML.Visible = True
                Else
                    butHTML.Visible = False
                End If
            End If
            ' Scheduling gets HTML only when Tsingle is below 5, so not for Open Session or
            ' Round-Robin.
            If rbPRT12.Checked And Tour.Tsingle < 5 Then
                butHTML.Visible = True 'output match scheduling to HTML
            End If

            If (Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2) And (RBprt8.Checked Or RBprt2.Checked) Then
                btnPrint.Visible = False
                btnPreview.Visible = False
            Else
                btnPrint.Visible = True
                btnPreview.Visible = True
            End If

            If Setting.MiscBool(10) Then
                labFont.Visible = labFont.Tag
            Else
                labFont.Visible = False
            End If
        End If
    End Sub

    Private Sub labFont_Click(sender As Object, e As EventArgs) Handles labFont.Click
        RC = MsgBox("This Icon indicates that the selected report will output using larger fonts.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    ''' <summary>
    ''' The round-robin note is shown for results under scoring system 1, and then the report runs
    ''' with BuildHTML on, so CallReport closes the form when it finishes.
    ''' </summary>
    Private Sub butHTML_Click(sender As Object, e As EventArgs) Handles butHTML.Click
        If RBprt8.Checked And (Tour.Tsingle = 5) And (TourRR.TScoringSystem = 1) Then
            RC = MsgBox("""HTML"" outputs results for current round only, but includes all scorecards detail.  ""Printer"" prints results for all completed and active rounds, but no scorecard details.", MsgBoxStyle.OkOnly, GameName)
        End If
        ' DoEvents repaints the header before the report work starts, since the window closes
        ' at the end of CallReport.
        lblHead.Text = "Print Window Closing..."
        System.Windows.Forms.Application.DoEvents()
        BuildHTML = True
        PreviewOnly = False
        CallReport()
    End Sub

    ''' <summary>
    ''' Maps RMB1 to RMB4 onto TDefinition(6) values 1 to 4 in blank mode only. The SkipCode check
    ''' lets RBprtD_CheckedChanged move the selection without triggering SetModForPrint part-way
    ''' through.
    ''' </summary>
    Private Sub RMBD_CheckedChanged(sender As Object, e As EventArgs) Handles RMB4.CheckedChanged, RMB3.CheckedChanged, RMB2.CheckedChanged, RMB1.CheckedChanged
        If Not IsBlank Then Exit Sub
        If CType(sender, RadioButton).Checked Then
            If SkipCode Then Exit Sub
            If RMB1.Checked Then
                Tour.TDefinition(6) = 1
            ElseIf RMB2.Checked Then
                Tour.TDefinition(6) = 2
            ElseIf RMB3.Checked Then
                Tour.TDefinition(6) = 3
            ElseIf RMB4.Checked Then
                Tour.TDefinition(6) = 4
            End If
            Call SetModForPrint()
        End If
    End Sub

    ''' <summary>
    ''' Sets Bk from the chosen blank-bracket size and enables RMB options by size: 128 enables all
    ''' four, 64 enables RMB2 to RMB4, 32 enables RMB3 and RMB4, and 16 enables only RMB4.
    ''' </summary>
    Private Sub RBprtD_CheckedChanged(sender As Object, e As EventArgs) Handles RBprt21.CheckedChanged, RBprt16.CheckedChanged, RBprt17.CheckedChanged, RBprt19.CheckedChanged, RBprt20.CheckedChanged
        If Not IsBlank Then Exit Sub
        If CType(sender, RadioButton).Checked Then
            If IsBlank Then Tour.Tsingle = 4

            If RBprt16.Checked Then
                Bk = 16
            ElseIf RBprt17.Checked Then
                Bk = 32
            ElseIf RBprt19.Checked Then
                Bk = 64
            ElseIf RBprt20.Checked Or RBprt21.Checked Then
                Bk = 128
            End If
            Dim MyBool As Boolean, MyRBM As RadioButton
            Select Case Bk
                Case Is > 64
                    RMB4.Enabled = True
                    RMB3.Enabled = True
                    RMB2.Enabled = True
                    RMB1.Enabled = True
                Case Is > 32
                    RMB4.Enabled = True
                    RMB3.Enabled = True
                    RMB2.Enabled = True
                    RMB1.Enabled = False
                Case Is > 16
                    RMB4.Enabled = True
                    RMB3.Enabled = True
                    RMB2.Enabled = False
                    RMB1.Enabled = False
                Case Is = 16
                    RMB4.Enabled = True
                    RMB3.Enabled = False
                    RMB2.Enabled = False
                    RMB1.Enabled = False
                Case Else
                    RMB4.Enabled = False
                    RMB3.Enabled = False
                    RMB2.Enabled = False
                    RMB1.Enabled = False
            End Select
            ' When the checked RMB option has just become disabled, the selection moves to the
            ' first enabled, unchecked option. For example, RMB1 checked and a switch to 64
            ' disables RMB1, so RMB2 is checked. SkipCode stays set during the move so
            ' TDefinition(6) is written and SetModForPrint called only once, below.
            SkipCode = True
            MyBool = False
            If Not RMB1.Enabled And RMB1.Checked Then
                MyRBM = RMB1
                MyBool = True
            ElseIf Not RMB2.Enabled And RMB2.Checked Then
                MyRBM = RMB2
                MyBool = True
            ElseIf Not RMB3.Enabled And RMB3.Checked Then
                MyRBM = RMB3
                MyBool = True
            ElseIf Not RMB4.Enabled And RMB4.Checked Then
                MyRBM = RMB4
                MyBool = True
            End If
            If MyBool Then
                If RMB1.Enabled And Not RMB1.Checked Then
                    MyRBM = RMB1
                ElseIf RMB2.Enabled And Not RMB2.Checked Then
                    MyRBM = RMB2
                ElseIf RMB3.Enabled And Not RMB3.Checked Then
                    MyRBM = RMB3
                ElseIf RMB4.Enabled And Not RMB4.Checked Then
                    MyRBM = RMB4
                Else
                    MyRBM = RMB4
                End If
                MyRBM.Checked = True
            End If
            SkipCode = False
            If RMB1.Checked Then
                Tour.TDefinition(6) = 1
            ElseIf RMB2.Checked Then
                Tour.TDefinition(6) = 2
            ElseIf RMB3.Checked Then
                Tour.TDefinition(6) = 3
            ElseIf RMB4.Checked Then
                Tour.TDefinition(6) = 4
            End If
            Call SetModForPrint()
        End If
    End Sub

    ''' <summary>
    ''' Stores the checkbox in TDefinition(7) as 1 or 0 and rebuilds the blank bracket. In
    ''' tournament mode it does nothing.
    ''' </summary>
    Private Sub CKX_CheckedChanged(sender As Object, e As EventArgs) Handles CKX.CheckedChanged
        If Not IsBlank Then Exit Sub
        Tour.TDefinition(7) = IIf(CKX.Checked, 1, 0)
        Call SetModForPrint()
    End Sub
    ''' <summary>
    ''' SetModCutoff, LoadTourRank and SetBlankRank all receive Bk, and SetModCutoff also receives
    ''' TDefinition(6) and (7). Callers must therefore update Bk and those values before calling
    ''' this.
    ''' </summary>
    Private Sub SetModForPrint()
        Pool.SetModCutoff(Tour.TDefinition(6), Tour.TDefinition(7), Bk, 0)
        LoadTourRank(2, Tour.Tsingle, Bk, False)
        SetBlankRank(Bk)
    End Sub
End Class
