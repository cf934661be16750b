' Prepares the round-robin scorecard form when it loads. The form is parked off-screen, then the
' code decides whether the card may be edited and maps the two teams into left and right boxes. It
' checks the player master file against the tournament's names, fills labels, combos and pictures,
' and finally moves the form into view. The shared objects CardData, Tour, TourRR and RCard are
' read, and the rest of the load works from the CardDataRR copy built here. Any runtime error is
' reported and execution resumes at the next statement, so a failure mid-load leaves a partly
' filled form.
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class frmLGscore
    Inherits System.Windows.Forms.Form

    Private Sub frmLGscore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PlayerCount As Short
        On Error GoTo errHandle
        ' LGX of 0 means no stored position, so the form is centred horizontally and placed a
        ' third of the way down; e.g. PrimeWidth 1600 and Width 1000 give LGX 300.
        If LGX = 0 Then
            LGX = (PrimeWidth - Me.Width) / 2
            LGY = (PrimeHeight - Me.Height) / 3
        End If
        ' A form taller than PrimeHeight would give a negative LGY, so it is pinned to the top
        ' edge.
        If LGY < 0 Then LGY = 0
        Dim I As Short
        Dim CenterMe As Point
        CenterMe = Nothing
        CenterMe.X = LGX
        CenterMe.Y = LGY
        ' The form stays above the screen while its controls are filled, and is moved to CenterMe
        ' at the end of the load.
        Me.Top = -700
        ' A round-robin name of ZOOM in slot 2 switches the print button to the 125% legal-size
        ' tooltip and image.
        If Trim(TourRR.TRobinName(2)) = "ZOOM" Then
            ToolTip1.SetToolTip((labPrinter), "Print Scorecard (125% on 8 1/2 x 14 landscape)")
            labPrinter.Image = lab125.Image
        Else
            ToolTip1.SetToolTip((labPrinter), "Print Scorecard (8 1/2 x 11 landscape)")
        End If
        ' Singles events take TeamNum from games per round with no substitutes; team events use
        ' the team size and allow two substitutes.
        If Tour.Tteam = False Then
            PTS1 = True
            labTeam.Visible = False
            TeamNum = TourRR.TRRSGLGamesPerRound(1)
            Substitutes = 0
        Else
            PTS1 = False
            labTeam.Visible = True
            TeamNum = Tour.TteamOf
            Substitutes = 2
        End If
        ' A match number of 0 closes the form at once, before any data is touched.
        RoundMatchNUmber = Pool.GameID(CardData.MenuSelectX, False)
        If RoundMatchNUmber = 0 Then
            RC = MsgBox("Match number incorrect at 0", MsgBoxStyle.OkOnly, GameName)
            Me.Close()
            Exit Sub
        End If
        If Setting.MiscBool(18) = True Then
            panAssociation.BackgroundImage = labCCS.Image
            panAssociation.Tag = "CCS"
        Else
            panAssociation.Tag = "BUD"
        End If
        ' A zero line means one side is no longer active, so the card becomes read-only. Aliases
        ' and IDs are reread from RCard for this round and match, and the missing line numbers are
        ' recovered below.
        If CardData.Line1 = 0 Or CardData.Line2 = 0 Then
            RC = MsgBox(Pool.PlayRoot(CardData.MenuSelectX).Text &
                " is no longer active in this event.  Card can be viewed only, edit disabled.", ,
                GameName)
            EditAllowed = False
            TeamWasReplaced = True
            chkHomePaid.Enabled = False
            chkVisiPaid.Enabled = False
            CardData.Alias1 = RCard.HomeTeamAlias(RoundInPlay, RoundMatchNUmber)
            CardData.Alias2 = RCard.VisiTeamAlias(RoundInPlay, RoundMatchNUmber)
            CardData.FileID1 = RCard.HomeTeamID(RoundInPlay, RoundMatchNUmber)
            CardData.FileID2 = RCard.VisiTeamID(RoundInPlay, RoundMatchNUmber)
            If CardData.Line1 = 0 Then
                TeamWasReplaced = CardData.Alias1
            ElseIf CardData.Line2 = 0 Then
                TeamWasReplaced = CardData.Alias2
            End If
            ' The round's grid nicknames are searched for both aliases, stopping at the first
            ' empty slot.
            For I = 1 To PassUboundWheel
                If TourRR.GridIDNick(RoundInPlay, I) = "" Then Exit For
                If Trim(TourRR.GridIDNick(RoundInPlay, I)) = CardData.Alias1 Then
                    CardData.Line1 = I
                ElseIf Trim(TourRR.GridIDNick(RoundInPlay, I)) = CardData.Alias2 Then
                    CardData.Line2 = I
                End If
            Next
        Else
            ' Editing is blocked if the round-robin is closed, the next round has started, the
            ' previous round is incomplete, or TDefinition(1) already holds a submission date.
            If TourRR.IsClose Then
                EditAllowed = False
            ElseIf IsNextStarted() Or Not IsPreviousCompleted(False) Then
                EditAllowed = False
            ElseIf Tour.TDefinition(1) > 0 Then
                RC = MsgBox("This round was already submitted to Fargorate on " & MakeDate(Tour.TDefinition(1), True, False, False) &
                    ".  The card can be viewed only, edit disabled.", ,
                    GameName)
                EditAllowed = False
            Else
                EditAllowed = True
            End If
        End If
        Pool.HighlightMatch(True, CardData.MenuSelectX)
        ' Lets the main window repaint the highlighted match before the heavier loading continues.
        Application.DoEvents()
        ' In round 2, for example, 2 Mod 2 is 0, so CardDataRR.Alias1 takes CardData.Alias2 and
        ' every paired field swaps the same way.
        If RoundInPlay Mod 2 <> 0 Then ' Reverse box left/right except if round number is an uneven number 
            CardDataRR.Alias1 = CardData.Alias1
            CardDataRR.Alias2 = CardData.Alias2
            CardDataRR.Fname1 = CardData.Fname1
            CardDataRR.Fname2 = CardData.Fname2
            CardDataRR.Sex1 = CardData.Sex1
            CardDataRR.Sex2 = CardData.Sex2
            CardDataRR.Line1 = CardData.Line1
            CardDataRR.Line2 = CardData.Line2
            CardDataRR.FileID1 = CardData.FileID1
            CardDataRR.FileID2 = CardData.FileID2
        Else
            CardDataRR.Alias1 = CardData.Alias2
            CardDataRR.Alias2 = CardData.Alias1
            CardDataRR.Fname1 = CardData.Fname2
            CardDataRR.Fname2 = CardData.Fname1
            CardDataRR.Sex1 = CardData.Sex2
            CardDataRR.Sex2 = CardData.Sex1
            CardDataRR.Line1 = CardData.Line2
            CardDataRR.Line2 = CardData.Line1
            CardDataRR.FileID1 = CardData.FileID2
            CardDataRR.FileID2 = CardData.FileID1
        End If

        'Check master file integrity
        Dim Danger As Boolean
        Danger = False
        ' Channel 6 is closed first so the open does not fail if it was left open. Records are
        ' read by each side's main ID using PlayM's length, and the trimmed nickname must match
        ' the tournament name. A mismatch on the first side skips the second check.
        FileClose(6)
        FileOpen(6, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        FileGet(6, PlayM, Tour.TPlayNameMainID(CardDataRR.Line1))
        If Trim(PlayM.NickName) <> Tour.TPlayName(CardDataRR.Line1) Then
            Danger = True
        Else
            FileGet(6, PlayM, Tour.TPlayNameMainID(CardDataRR.Line2))
            If Trim(PlayM.NickName) <> Tour.TPlayName(CardDataRR.Line2) Then
                Danger = True
            End If
        End If
        If Danger Then
            RC = MsgBox("Not able to retrieve the Team records to load scorecard." & vbCrLf & vbCrLf &
                        "Note: this Round-Robin may have been created using a different database then the one in use.", ,
                        GameName)
            ' The flag is raised and the form is disposed before it is ever shown.
            BadDataBaseCrash = True
            Me.Dispose()
            Exit Sub
        End If


        HomeCol = Color.Tan
        VisiCol = Color.LightSteelBlue
        TopTeamHeader = "HOME"
        BotTeamHeader = "VISITOR"
        lab2Sport.Visible = TourRR.TPointsSysRateSPHP
        lab1Sport.Visible = TourRR.TPointsSysRateSPHP
        labSS1.Visible = TourRR.TPointsSysRateSPHP
        LabSS2.Visible = TourRR.TPointsSysRateSPHP
        chkHomePaid.Visible = TourRR.TPointsSysCtrlPayment
        chkVisiPaid.Visible = TourRR.TPointsSysCtrlPayment
        chkHomePaid.BackColor = HomeCol
        chkVisiPaid.BackColor = VisiCol
        ' The comment is cut to 125 characters, matching the limit shown in the counter label.
        txtMgrCom.Text = Trim(Mid(Tour.GameComment(RoundMatchNUmber), 1, 125))
        lblChar.Text = "(" & Len(Trim(txtMgrCom.Text)) & "/125)"
        ' DoubleBuffered is not public on the grid, so it is set through reflection to reduce
        ' flicker while painting.
        DGH.GetType().InvokeMember("DoubleBuffered", System.Reflection.BindingFlags.SetProperty Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic, Nothing, DGH, New Object() {True})
        LGscoreIsUp = True
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / Round-Robin Scorecard"

        ' Index 1 to 4 pairs each long outcome label with its one-letter code.
        Xdesc(1) = "ERO"
        Xdesc(2) = "FIRST"
        Xdesc(3) = "10 ZIP"
        Xdesc(4) = "NO SHT"
        CXdesc(1) = "E"
        CXdesc(2) = "F"
        CXdesc(3) = "Z"
        CXdesc(4) = "N"
        labSettings.Text = TourRR.TPointsSys1017Points & " Pts / Max." &
            IIf(TourRR.TPointsSysRoundHCP, " (rounded) ", " ") &
            "HCP:" & TourRR.TPointsSysMaxHCPgiven &
            " / Min. AVG:" & TourRR.TPointsSysMinPlayerAVG &
            " / FF & New AVG:" & TourRR.TPointsSysFFNEWAVG &
            " / ERO: " & TourRR.TPointsSysEROpoints & " Pts" &
            " / 1st: " & TourRR.TPointsSysFIRSTpoints & " Pts" &
            " / ZIP: " & TourRR.TPointsSys10ZIPpoints & " Pts"

        labBotNote.Text = Tour.TpublicNote
        ' Index 0 is a blank placeholder, so each other index equals the sportsmanship score it
        ' shows, 1 to 10.
        CBSS1.Items.Add("______")
        CBSS2.Items.Add("______")
        For I = 1 To 10
            CBSS1.Items.Add(I)
            CBSS2.Items.Add(I)
        Next
        CBSS1.SelectedIndex = 0
        CBSS2.SelectedIndex = 0

        labHcolor.BackColor = HomeCol
        labVcolor.BackColor = VisiCol
        ' Player receives the count of the 64 slots whose Tsex value is above zero.
        For I = 1 To 64
            If Tour.Tsex(I) > 0 Then PlayerCount += 1
        Next
        Player = PlayerCount

        lblHID0.Text = Trim(MyHall.Hall)
        lblHID1.Text = Trim(MyHall.Inquiry)
        lblHID2.Text = Trim(MyHall.Hemail)
        lblHID3.Text = Trim(MyHall.HWeb)
        imaHallLogo.Image = Pool.imaLogo.BackgroundImage

        ' Both loaders run after CardDataRR and the settings are in place. The roster checkbox is
        ' read only after LoadDGH, which evidently sets it.
        LoadGraphLabel()
        LoadDGH()
        If chkRosterConfirmed.Checked Then
            chkRosterConfirmed.Text = IIf(Tour.Tteam, "TEAM ", "") & "LINEUP CONFIRMED"
            chkRosterConfirmed.BackColor = Color.DodgerBlue
        Else
            chkRosterConfirmed.Text = IIf(Tour.Tteam, "TEAM ", "") & "LINEUP UNCONFIRMED"
            chkRosterConfirmed.BackColor = Color.DarkOrange
        End If
        chkRosterConfirmed.Visible = True

        ' With either setting on, each team gets its own picture; otherwise one placeholder built
        ' from the first line is shown for both.
        If Setting.MiscBool(9) = True Or Setting.MiscBool(13) = True Then
            LoadSheetpic(CardDataRR.Line1)
            labTeam1.Image = picShow.Image
            LoadSheetpic(CardDataRR.Line2)
            labTeam2.Image = picShow.Image
        Else
            Pool.LoadDumPicPerson(picRRperson, CardDataRR.Line1, False)
            FitMyJoePic(picRRperson, picShow)
            labTeam1.Image = picShow.Image
            labTeam2.Image = picShow.Image
        End If

        ' A Tsex value of 3 on the first line turns the signature labels into "For" captions.
        If Tour.Tsex(CardDataRR.Line1) = 3 Then
            labSign1.Text = "For " & BTN(CardDataRR.Alias1)
            labSign2.Text = "For " & BTN(CardDataRR.Alias2)
        Else
            labSign1.Text = CardDataRR.Alias1
            labSign2.Text = CardDataRR.Alias2
        End If
        lab1Sport.Text = Pool.CapIt(BTN(CardDataRR.Alias1)) & "'s Sportsmanship:"
        lab2Sport.Text = Pool.CapIt(BTN(CardDataRR.Alias2)) & "'s Sportsmanship:"
        lab1Sport.Refresh()
        lab2Sport.Refresh()
        ' The labels are refreshed so their widths are current, then each score label and combo
        ' sits just right of its label, the combo overlapping by one pixel.
        LabSS2.Left = lab2Sport.Left + lab2Sport.Width
        CBSS2.Left = LabSS2.Left - 1
        labSS1.Left = lab1Sport.Left + lab1Sport.Width
        CBSS1.Left = labSS1.Left - 1

        labTourRound.Text = """" & UCase(Trim(Tour.Tname)) & """"
        labSessionInfo.Text = "    " & GetPlaytime(PlayMove)
        ' Loading ends here: the flag is cleared, the wait label hidden, and the form moved from
        ' off-screen to its computed position.
        LoadingLG = False
        Pool.lblWAIT.Visible = False
        Me.Location = CenterMe
        Application.DoEvents()

        Exit Sub
' Reports the error with this method's name, then continues at the statement after the failing
' one.
errHandle:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub
End Class
