''' <summary>
''' Shows a modal card for the one or two players of a match and lets the operator view and edit
''' each player's FargoRate rating, or use the local Elo value in its place. SetDetail is the entry
''' point: it sets the origin flags, calls LoadPlayerCard to fill the card from CardData,
''' Tour.GameComment and FargoCSV, and closes at once when ShutIfOk is set and nothing needs
''' attention; otherwise it positions and shows the dialog. Each rating lives in a fixed-width slice
''' of the player's GameComment string: the rating at characters 126-128, an N/F flag at 129, and
''' the Elo value from 131. The two rating boxes' Leave handlers write a typed rating into that
''' slice, save the tournament and reload the card. Label clicks, the Tab key, Enter/Escape, the Elo
''' check boxes and the fetch badges all end in those handlers, while the LoadingCard flag and the
''' global SkipCode flag stop changes made by code from re-entering them.
''' </summary>
Public Class frmRating
    ''' <summary>
    ''' Slot of the player when the card is opened from the database panel; SetDetail sets it only
    ''' for a positive PanCardDat. txtSkill1_Leave uses it to refresh SQLbase's labels and to
    ''' rebuild CardData.
    ''' </summary>
    Private PanCardLinePassed As Short
    ''' <summary>
    ''' When True, txtSkill1_Leave stops right after storing the rating and swapping the box back to
    ''' the label, skipping the reload, the save and every outside display refresh.
    ''' </summary>
    Private ForLateEntryCHIPFargo As Boolean = False
    ''' <summary>
    ''' FromMemCard and FromDataCard are set only on SetDetail's RoyNew path, chosen by NoBlueCard.
    ''' They decide which outside form txtSkill1_Leave refreshes and which slot it reloads into
    ''' CardData, and they keep the dispatch label hidden.
    ''' </summary>
    Private FromMemCard As Boolean = False
    Private FromDataCard As Boolean = False
    ''' <summary>
    ''' Scratch image index, used only while picking simulation pictures.
    ''' </summary>
    Private ImaIndex As Short
    ''' <summary>
    ''' True while LoadPlayerCard assigns control values, so the chkNew handlers ignore the Checked
    ''' changes it makes.
    ''' </summary>
    Private LoadingCard As Boolean
    ''' <summary>
    ''' Starts True. LoadPlayerCard clears it when a record is missing or a flagged field needs
    ''' attention, and SetDetail with ShutIfOk disposes the form unseen only while it is still True.
    ''' </summary>
    Private CloseMe As Boolean = True
    ''' <summary>
    ''' Summary of both players' ratings, rebuilt by CheckRatingIn.
    ''' </summary>
    Private HoldSTR As String = ""
    ''' <summary>
    ''' Added to the State/City warnings only while Label10, the blue-card hint, is visible.
    ''' </summary>
    Private BlueCardBla As String = "  Click the blue card-icon at the top-left of the photo to access the player's database record and make the proper correction."
    ''' <summary>
    ''' Limits WarnRace to one message per load; frmRating_Load resets it.
    ''' </summary>
    Private WarnRaceDone As Boolean = False

    ''' <summary>
    ''' The order of steps matters. The flags and prompt layout are set before LoadPlayerCard, which
    ''' may clear CloseMe, and only then can ShutIfOk decide whether to dispose without showing. On
    ''' error, ErrorNotice reports it and Resume Next continues with the following statement, so a
    ''' failure partway through still reaches ShowDialog.
    ''' </summary>
    Public Sub SetDetail(Optional ShutIfOk As Boolean = False, Optional NoBlueCard As Boolean = False, Optional RoyNew As Boolean = False, Optional PanCardDat As Short = 0,
                         Optional LateEntryCHIPFargo As Boolean = False, Optional FromSetup As Boolean = False)
        'ensures the proper data can be logged to the proper database
        On Error GoTo L0

        ' A PanCardDat of 0 leaves any slot stored earlier in place.
        If PanCardDat > 0 Then PanCardLinePassed = PanCardDat
        ForLateEntryCHIPFargo = LateEntryCHIPFargo
        ' Without the correct database the form is disposed and never shown.
        If CorrectDatabase = False Then
            Me.Dispose()
            Exit Sub
        End If
        ' Below this TDefinition(3) threshold the method returns with the form neither shown nor
        ' disposed.
        If Tour.TDefinition(3) < 4006 Then Exit Sub

        ' The prompt box shows only when TPassTable is not 15 and Fargo.CheckBadFormat is False,
        ' and Label10 moves 5 px to fit the layout.
        If Tour.TPassTable <> 15 And Fargo.CheckBadFormat = False Then
            chkPrompt.Visible = True
            Label10.Top = 95
        Else
            chkPrompt.Visible = False
            Label10.Top = 100
        End If

        LoadPlayerCard(ShutIfOk)
        ' Nothing flagged: close without ever showing the dialog.
        If ShutIfOk And CloseMe Then
            Me.Dispose()
            Exit Sub
        End If

        ' LoadPlayerCard has already run with both origin flags False, so the dispatch label is
        ' hidden here explicitly.
        If RoyNew Then
            lblDispatch.Visible = False
            ' And binds tighter than Or, so the first rating box opens when (TourON and Tstatus is
            ' 0) or when player 1 has no rating.
            If Pool.TourON And Tour.Tstatus = 0 Or lblSkill1.Text = "N/A" Then SwitchTo1()
            ' NoBlueCard hides the record icon and its hint and marks the data-card origin;
            ' otherwise the icon stays and the member-card origin is marked.
            If NoBlueCard Then
                picRec1.Visible = False
                Label10.Visible = False
                FromDataCard = True
            Else
                picRec1.Visible = True
                Label10.Visible = True
                FromMemCard = True
            End If
        End If

        ' Centres the form horizontally over the form that launched it, one third of the way down.
        ' For example, with SQLbase at Left 100 and Width 900 and this form 500 wide, Left = 100 +
        ' (900 - 500) / 2 = 300.
        If PanCardDat > 0 Then
            Me.Left = SQLbase.Left + (SQLbase.Width - Me.Width) / 2
            Me.Top = SQLbase.Top + (SQLbase.Height - Me.Height) / 3
        ElseIf FromSetup Then
            Me.Left = frmtour.Left + (frmtour.Width - Me.Width) / 2
            Me.Top = (frmtour.Height - Me.Height) / 3
        Else
            Me.Left = Pool.Left + (Pool.Width - Me.Width) / 2
            Me.Top = (Lheight - Me.Height) / 3
        End If

        ' While Tstatus is 1, player 1's pending call is cleared before the modal dialog blocks.
        If Tour.Tstatus = 1 Then Pool.ClearCall(CardData.Alias1)
        Me.ShowDialog()
        Exit Sub
L0:     ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Rebuilds every control from CardData, Tour.GameComment and FargoCSV. It runs at open and
    ''' again after each edit, so the card shows what is stored rather than what was typed.
    ''' </summary>
    Private Sub LoadPlayerCard(Optional ShutIfOk As Boolean = False)
        On Error GoTo L1
        LoadingCard = True

        ' Copies the prompt setting from the Fargo form; chkPrompt_CheckedChanged copies it back.
        chkPrompt.Checked = Fargo.chkPrompt.Checked
        lblSkill1.Enabled = True
        lblSkill2.Enabled = True
        picRec1.Enabled = True
        picRec2.Enabled = True
        If FromMemCard = False And FromDataCard = False Then
            ' The dispatch label shows only on a normal match card whose selected Pool entry has
            ' scheme colour 2.
            lblDispatch.Visible = Pool.PlayRoot(SelectedFromMenu).BackColor = SchemeCol(2)
        Else
            lblDispatch.Visible = False
        End If

        ' In simulation the picture comes from ImageList4 by TomPic, and a first name ending in
        ' "." moves to the alternate set SimPicVariety further on. Pool.picPerson is the staging
        ' box that FitMyPic copies from.
        If IsTourSim Then
            ImaIndex = TomPic(CardData.Line1)
            If RRight(Trim(CardData.Fname1), 1) = "." Then ImaIndex += SimPicVariety
            Pool.picPerson.Image = Pool.ImageList4.Images(ImaIndex)
            FitMyPic(Pool.picPerson, picPlay1)

            ImaIndex = TomPic(CardData.Line2)
            If RRight(Trim(CardData.Fname2), 1) = "." Then ImaIndex += SimPicVariety
            Pool.picPerson.Image = Pool.ImageList4.Images(ImaIndex)
            FitMyPic(Pool.picPerson, picPlay2)
        Else
            ' A jpg named after the trimmed player name under GamePath & PicPath is used only when
            ' MiscBool(9) is set and the file exists; otherwise the dummy picture is loaded.
            If Setting.MiscBool(9) = True Then
                If System.IO.File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line1)) & ".jpg") Then
                    LoadFSpic(Pool.picPerson, GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line1)) & ".jpg")
                    FitMyPic(Pool.picPerson, picPlay1)
                Else
                    Pool.LoadDumPicPerson(picPlay1, CardData.Line1, False)
                End If
            Else
                Pool.LoadDumPicPerson(picPlay1, CardData.Line1, False)
            End If

            If Setting.MiscBool(9) = True Then
                If System.IO.File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line2)) & ".jpg") Then
                    LoadFSpic(Pool.picPerson, GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line2)) & ".jpg")
                    FitMyPic(Pool.picPerson, picPlay2)
                Else
                    Pool.LoadDumPicPerson(picPlay2, CardData.Line2, False)
                End If
            Else
                Pool.LoadDumPicPerson(picPlay2, CardData.Line2, False)
            End If
        End If

        lblAlias1.Text = "Seldato Alias: " & Trim(CardData.Alias1)
        lblAlias2.Text = "Seldato Alias: " & Trim(CardData.Alias2)

        ' Elo is read from characters 131-134. Val turns blank text into 0, and "850 " into 850.
        labFGelo1.Text = "Elo" & vbCrLf & Val(Mid(Tour.GameComment(CardData.Line1), 131, 4))
        labFGelo2.Text = "Elo" & vbCrLf & Val(Mid(Tour.GameComment(CardData.Line2), 131, 4))

        ToolTip1.SetToolTip(picRec1, "Open " & Trim(CardData.Alias1) & "'s Record...")
        ToolTip1.SetToolTip(picRec2, "Open " & Trim(CardData.Alias2) & "'s Record...")

        Pool.ClearFargoCSV()
        ' Characters 126-130 hold the rating, then "N" or "F", then a space. For "850N ", the
        ' skill is "850", chkNew is checked, the label shows "850*" and the header uses labIMER. A
        ' blank rating or "N/A" gives Val 0 and the label "N/A". Because LoadingCard is True,
        ' setting chkNew here does not trigger its handler.
        FargoCSV.Player1Skill = Trim(Mid(Tour.GameComment(CardData.Line1), 126, 3))
        FargoCSV.Player2Skill = Trim(Mid(Tour.GameComment(CardData.Line2), 126, 3))
        chkNew1.Checked = IIf(Mid(Tour.GameComment(CardData.Line1), 129, 1) = "N", True, False)
        chkNew2.Checked = IIf(Mid(Tour.GameComment(CardData.Line2), 129, 1) = "N", True, False)
        lblSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill & IIf(chkNew1.Checked, "*", ""))
        lblSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill & IIf(chkNew2.Checked, "*", ""))
        lblSkill1Head.Image = IIf(chkNew1.Checked, labIMER.Image, labImgFG.Image)
        lblSkill2Head.Image = IIf(chkNew2.Checked, labIMER.Image, labImgFG.Image)
        ' Single-player layout: an empty Alias1 moves the bottom panel to the top, and either
        ' empty alias shrinks the form to 163. WarnRace only acts at height 254, so it stays
        ' silent on a shrunk card.
        If CardData.Alias1 = "" Then
            panBot.Top = 0
            panBot.BringToFront
            Me.Height = 163
        ElseIf CardData.Alias2 = "" Then
            Me.Height = 163
        End If

        ' In simulation the contact fields get fixed placeholder values. Otherwise a GetContact
        ' result of "XXX" sets all four fields to UNKNOWN and keeps the form open; any other
        ' result leaves them as this block found them.
        If CardData.Alias1 <> "" Then
            If IsTourSim Then
                FargoCSV.Player1ID = ""
                FargoCSV.Player1State = "Ontario"
                FargoCSV.Player1Name = Trim(CardData.Alias1)
                FargoCSV.Player1City = "Ottawa"
            ElseIf GetContact(Trim(CardData.Alias1), False, False, True, False, False, False, False) = "XXX" Then
                FargoCSV.Player1ID = "UNKNOWN"
                FargoCSV.Player1State = "UNKNOWN"
                FargoCSV.Player1Name = "UNKNOWN"
                FargoCSV.Player1City = "UNKNOWN"
                CloseMe = False
            End If
        Else
            ' With no alias, "XXX" is shown as the name.
            FargoCSV.Player1Name = "XXX"
        End If

        If CardData.Alias2 <> "" Then
            If IsTourSim Then
                FargoCSV.Player2ID = ""
                FargoCSV.Player2State = "Ontario"
                FargoCSV.Player2Name = Trim(CardData.Alias2)
                FargoCSV.Player2City = "Ottawa"
            ElseIf GetContact(Trim(CardData.Alias2), False, False, False, True, False, False, False) = "XXX" Then
                FargoCSV.Player2ID = "UNKNOWN"
                FargoCSV.Player2State = "UNKNOWN"
                FargoCSV.Player2Name = "UNKNOWN"
                FargoCSV.Player2City = "UNKNOWN"
                CloseMe = False
            End If
        Else
            FargoCSV.Player2Name = "XXX"
        End If

        lblCP1.Text = "Name: " & FargoCSV.Player1Name
        lblCP2.Text = "Name: " & FargoCSV.Player2Name
        lblCity1.Text = "City: " & FargoCSV.Player1City
        lblCity2.Text = "City: " & FargoCSV.Player2City
        lblState1.Text = "State/Prov.: " & FargoCSV.Player1State
        lblState2.Text = "State/Prov.: " & FargoCSV.Player2State
        lblID1.Text = "Fargo ID#: " & FargoCSV.Player1ID
        lblID2.Text = "Fargo ID#: " & FargoCSV.Player2ID

        If Tour.Tstatus > 0 Then
            ' 1 enables player 1's first-match marker, 2 enables player 2's, 3 both and 0 neither.
            ' Any other value leaves the markers as they were, and before the event starts both
            ' are disabled.
            Select Case Pool.IsFirstMatch()
                Case 0 : lblFirst1.Enabled = False : lblFirst2.Enabled = False
                Case 1 : lblFirst1.Enabled = True : lblFirst2.Enabled = False
                Case 2 : lblFirst1.Enabled = False : lblFirst2.Enabled = True
                Case 3 : lblFirst1.Enabled = True : lblFirst2.Enabled = True
            End Select
        Else : lblFirst1.Enabled = False : lblFirst2.Enabled = False
        End If

        ' A flagged field keeps the form open only when that player's first-match marker is
        ' enabled. No check sets CloseMe back to True once it is False.
        If FargoCSV.Player1State = "?" Then
            ' The FargoBackBad/FargoBackOk colours mark each field; clicking a field that holds
            ' "?" explains what is needed.
            lblState1.BackColor = FargoBackBad
            If lblFirst1.Enabled Then CloseMe = False
        Else
            lblState1.BackColor = FargoBackOk
        End If
        If FargoCSV.Player2State = "?" Then
            lblState2.BackColor = FargoBackBad
            If lblFirst2.Enabled Then CloseMe = False
        Else
            lblState2.BackColor = FargoBackOk
        End If
        If FargoCSV.Player1City = "?" Then
            lblCity1.BackColor = FargoBackBad
            If lblFirst1.Enabled Then CloseMe = False
        Else
            lblCity1.BackColor = FargoBackOk
        End If
        If FargoCSV.Player2City = "?" Then
            lblCity2.BackColor = FargoBackBad
            If lblFirst2.Enabled Then CloseMe = False
        Else
            lblCity2.BackColor = FargoBackOk
        End If

        lblSkill1.Visible = True : lblSkill2.Visible = True
        ' The summary is rebuilt before the missing-record warnings, which can show one after the
        ' other for both players.
        CheckRatingIn()

        ' A missing record disables that player's record icon and rating label and warns that the
        ' event can't be submitted.
        If FargoCSV.Player1Name = "UNKNOWN" Then
            picRec1.Enabled = False
            lblSkill1.Enabled = False
            RC = MsgBox("PLAYER RECORD MISSING" & vbCrLf & vbCrLf & "Not able to retrieve " & CardData.Alias1 & " from the database.  You won't be able to submit this event to FargoRate.", vbOKOnly, GameName)
        End If
        If FargoCSV.Player2Name = "UNKNOWN" Then
            picRec2.Enabled = False
            lblSkill2.Enabled = False
            RC = MsgBox("PLAYER RECORD MISSING" & vbCrLf & vbCrLf & "Not able to retrieve " & CardData.Alias2 & " from the database.  You won't be able to submit this event to FargoRate.", vbOKOnly, GameName)
        End If

        LoadingCard = False
        Exit Sub
L1:     ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Acts only when TPassTable is 15. If at least one rating has Val 0, both players are listed;
    ''' otherwise HoldSTR stays empty. Example: ratings "520" and "" give a line break, "A's rating:
    ''' 520", a line break, "B has no rating."
    ''' </summary>
    Private Sub CheckRatingIn()
        HoldSTR = ""
        If Tour.TPassTable = 15 Then
            If Val(FargoCSV.Player1Skill) = 0 Or Val(FargoCSV.Player2Skill) = 0 Then
                If Val(FargoCSV.Player1Skill) = 0 Then
                    HoldSTR &= vbCrLf & CardData.Alias1 & " has no rating."
                Else
                    HoldSTR &= vbCrLf & CardData.Alias1 & "'s rating: " & FargoCSV.Player1Skill
                End If
                If Val(FargoCSV.Player2Skill) = 0 Then
                    HoldSTR &= vbCrLf & CardData.Alias2 & " has no rating."
                Else
                    HoldSTR &= vbCrLf & CardData.Alias2 & "'s rating: " & FargoCSV.Player2Skill
                End If
            Else
                HoldSTR = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' In simulation this only explains itself. Otherwise the global FromBlueCard is set just for
    ''' the OpenDatabaseToSpecific call, and the card reloads afterward so corrections made there
    ''' appear.
    ''' </summary>
    Private Sub picRec1_Click(sender As Object, e As EventArgs) Handles picRec1.Click
        If IsTourSim Then
            RC = MsgBox("In a real tournament, this action would open the database with the player record already loaded, ready for editing.", vbOKOnly, GameName)
        Else
            FromBlueCard = True
            Pool.OpenDatabaseToSpecific(Trim(CardData.Alias1))
            FromBlueCard = False
            LoadPlayerCard()
        End If
    End Sub

    Private Sub picRec2_Click(sender As Object, e As EventArgs) Handles picRec2.Click
        If IsTourSim Then
            RC = MsgBox("In a real tournament, this action would open the database with the player record already loaded, ready for editing.", vbOKOnly, GameName)
        Else
            FromBlueCard = True
            Pool.OpenDatabaseToSpecific(Trim(CardData.Alias2))
            FromBlueCard = False
            LoadPlayerCard()
        End If
    End Sub

    ''' <summary>
    ''' Moving focus to panGuard first makes an open rating box lose focus, so its Leave handler
    ''' commits the typed value. DoEvents lets that run before the status check and the table-time
    ''' update.
    ''' </summary>
    Private Sub frmRating_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        panGuard.Focus()
        Application.DoEvents()

        Call Fargo.QuickCheckStatus(False, False, False, False)

        ' UpdateTableTime gets True only when TPassTable is 15 and SollevelFR is False.
        If Tour.TPassTable = 15 Then
            If SollevelFR Then
                Pool.UpdateTableTime(0, False)
            Else
                Pool.UpdateTableTime(0, True)
            End If
        Else
            Pool.UpdateTableTime(0, False)
        End If
        ' Disposal is deferred through DisposeLater instead of happening inside the form's own
        ' closing event.
        DisposeLater(Me)
    End Sub

    Private Sub frmRating_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / FargoRate™ Player's info"
        WarnRaceDone = False

        ' With the fetch badges shown, the State and Alias labels narrow from 206 to 183 px to
        ' make room.
        If FargoFetch Then
            lblState1.Width = 183 : lblAlias1.Width = 183
            lblState2.Width = 183 : lblAlias2.Width = 183
            lblFetch1.Visible = True : lblFetch2.Visible = True
        Else
            lblState1.Width = 206 : lblAlias1.Width = 206
            lblState2.Width = 206 : lblAlias2.Width = 206
            lblFetch1.Visible = False : lblFetch2.Visible = False
        End If

        ' With no link configured, the link label is hidden.
        If FargoLink = "N/A" Then labLink.Visible = False

        Me.Visible = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Tab moves between the two boxes in a loop. The box being left commits through its Leave
    ''' handler.
    ''' </summary>
    Private Sub txtSkill1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSkill1.PreviewKeyDown
        If e.KeyData = Keys.Tab Then SwitchTo2()
    End Sub

    Private Sub txtSkill2_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txtSkill2.PreviewKeyDown
        If e.KeyData = Keys.Tab Then SwitchTo1()
    End Sub

    ''' <summary>
    ''' Refuses while the Elo substitute is checked. Otherwise it swaps the label for the box,
    ''' prefilled with the current rating or "N/A" when Val is 0; the DoEvents calls let the label
    ''' hide before the box appears and takes focus.
    ''' </summary>
    Private Sub SwitchTo1()
        If chkNew1.Checked Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", vbOKOnly, GameName)
            Exit Sub
        End If
        txtSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill)
        txtSkill1.SelectAll
        lblSkill1.Visible = False
        Application.DoEvents()
        txtSkill1.Visible = True
        Application.DoEvents()
        txtSkill1.Focus()
    End Sub

    ''' <summary>
    ''' Same swap as SwitchTo1, preceded by the one-time race warning.
    ''' </summary>
    Private Sub lblSkill1_Click(sender As Object, e As EventArgs) Handles lblSkill1.Click
        Call WarnRace()
        If chkNew1.Checked Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", vbOKOnly, GameName)
            Exit Sub
        End If
        txtSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill)
        txtSkill1.SelectAll
        lblSkill1.Visible = False
        Application.DoEvents()
        txtSkill1.Visible = True
        Application.DoEvents()
        txtSkill1.Focus()
    End Sub

    Private Sub SwitchTo2()
        If chkNew2.Checked Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", vbOKOnly, GameName)
            Exit Sub
        End If
        txtSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill)
        txtSkill2.SelectAll
        lblSkill2.Visible = False
        Application.DoEvents()
        txtSkill2.Visible = True
        Application.DoEvents()
        txtSkill2.Focus()
    End Sub

    Private Sub lblSkill2_Click(sender As Object, e As EventArgs) Handles lblSkill2.Click
        Call WarnRace()
        If chkNew2.Checked Then
            RC = MsgBox("First uncheck ""Elo-Rating"" to enter a Fargo-rating.", vbOKOnly, GameName)
            Exit Sub
        End If
        txtSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill)
        txtSkill2.SelectAll
        lblSkill2.Visible = False
        Application.DoEvents()
        txtSkill2.Visible = True
        Application.DoEvents()
        txtSkill2.Focus()
    End Sub

    ''' <summary>
    ''' Warns at most once per load, and only on a full-height card when TPassTable is 15, the
    ''' selected Pool entry has scheme colour 2 and CardData.Race is above 0. SollevelFR chooses the
    ''' wording.
    ''' </summary>
    Private Sub WarnRace()
        If Not WarnRaceDone Then
            WarnRaceDone = True
            If Me.Height = 254 Then
                If Tour.TPassTable = 15 And Pool.PlayRoot(SelectedFromMenu).BackColor = SchemeCol(2) And CardData.Race > 0 Then
                    If SollevelFR Then
                        RC = MsgBox("This match is in progress and the Fairmatch race was previously set.  Modifying a rating may change the Fairmatch race.  Ensure the players are advised of the change.", vbOKOnly, GameName)
                    Else
                        RC = MsgBox("This match is in progress and the Fair-Match is already set.  If you modify a rating and needs to reset the Fair-Match, repeat the selection process using the 1st menu item as usual.", vbOKOnly, GameName)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both boxes. Digits (48-57), backspace (8) and tab (9) pass through. Enter (13) and
    ''' Escape (27) move focus to panGuard, which fires Leave and commits; anything else warns. Both
    ''' cases replace the key with Chr(0) and mark it handled, so "N/A" can reach the box only from
    ''' code.
    ''' </summary>
    Private Sub txtSkill1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtSkill1.KeyPress, txtSkill2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii >= 48 And KeyAscii <= 57) Or (KeyAscii = 8 Or KeyAscii = 9) Then
            ' only DIGITS are acceptable
        Else
            If KeyAscii = 13 Or KeyAscii = 27 Then
                panGuard.Focus()
                KeyAscii = 0
            Else
                RC = MsgBox("Only Digits are accepted in this field.", vbOKOnly, GameName)
                KeyAscii = 0
            End If
            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' The commit path for player 1's rating, called by focus loss, the check box, and the fetch
    ''' badge.
    ''' </summary>
    Private Sub txtSkill1_Leave(sender As Object, e As EventArgs) Handles txtSkill1.Leave
        On Error GoTo L0
        ' SkipCode suppresses exactly one commit and is cleared here.
        If SkipCode Then
            SkipCode = False
            Exit Sub
        End If
        Dim HSh As Short
        Dim HoldSkill As Boolean = False
        ' The comparison uses Val, so "0" and "N/A" count as equal and do not trigger a save.
        If Val(FargoCSV.Player1Skill) <> Val(txtSkill1.Text) Then HoldSkill = True

        ' A blank comment is replaced with 135 spaces so the slices at 126 and 131 fall inside the
        ' string.
        If Trim(Tour.GameComment(CardData.Line1)) = "" Then Tour.GameComment(CardData.Line1) = StrDup(135, " ")
        ' When TRaceArr(3,1) is 1 and TRaceArr(3,2) is 0, every occupied slot from 1 to 64 (Tsex
        ' above 0) with the same player name gets the rating; otherwise only this player's slot
        ' does.
        If Tour.TRaceArr(3, 1) = 1 And Tour.TRaceArr(3, 2) = 0 Then
            'extra code to propagate new rating, localize to tournament
            For HSh = 1 To 64
                If Tour.Tsex(HSh) > 0 Then
                    If Tour.TPlayName(HSh) = Tour.TPlayName(CardData.Line1) Then
                        If Tour.TcalcRando = 5 Then Tour.Tskill(HSh) = Val(txtSkill1.Text)
                        ' Keeps characters 1-125, pads the rating to 3, adds the flag and a space,
                        ' then keeps characters 131-135. For "52" with Elo unchecked this gives
                        ' 125 + "52 " + "F " + 5 = 135 characters.
                        Tour.GameComment(HSh) = Mid(Tour.GameComment(HSh), 1, 125) & Trim(txtSkill1.Text).PadRight(3, " "c) & IIf(chkNew1.Checked, "N ", "F ") & Mid(Tour.GameComment(HSh), 131, 5)
                    End If
                End If
            Next
        Else
            Tour.GameComment(CardData.Line1) = Mid(Tour.GameComment(CardData.Line1), 1, 125) & Trim(txtSkill1.Text).PadRight(3, " "c) & IIf(chkNew1.Checked, "N ", "F ") & Mid(Tour.GameComment(CardData.Line1), 131, 5)
        End If

        ' The numeric skill copy is updated only when TcalcRando is 5; "N/A" stores 0 there.
        If Tour.TcalcRando = 5 Then Tour.Tskill(CardData.Line1) = Val(txtSkill1.Text)
        FargoCSV.Player1Skill = txtSkill1.Text
        lblSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill & IIf(chkNew1.Checked, "*", ""))
        lblSkill1Head.Image = IIf(chkNew1.Checked, labIMER.Image, labImgFG.Image)

        txtSkill1.Visible = False
        lblSkill1.Visible = True
        ' A late entry stops here, before any reload or save.
        If ForLateEntryCHIPFargo Then Exit Sub

        CheckRatingIn()
        LoadPlayerCard()
        ' Only a real change updates Pool's selected-player labels, saves the tournament and
        ' refreshes every rank display.
        If HoldSkill Then
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias1 Then
                Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line1)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line1, "", False, False, False, False) 'Auto updates display with new skill
                Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line1))
            End If
            Pool.SaveTour(False, False, False) 'save new rating to tournament
            Pool.UpdateRankSkillDisplay(True, True) 'Updates all player's skill/rank
            ' Member-card origin: refreshes frmtour's list and rating labels for SelectedRecord,
            ' plus the skill bubble while Tstatus is 0 and Tlisting is 2.
            If FromMemCard Then
                frmtour.UpList2(False)
                frmtour.lblRating.Text = Pool.RTskillRankToShow(SelectedRecord, "", False, False, False, False)
                frmtour.lblMemFargo.Text = Pool.RTskillRankToShow(SelectedRecord, "", True, False, True, False)
                If Tour.Tstatus = 0 And Tour.Tlisting = 2 Then frmtour.SkillBubble(True)
            ElseIf FromDataCard Then
                ' Data-card origin: frmtour is refreshed only when it is up. In the Tstatus 0 /
                ' Tlisting 2 case, PanCardLinePassed switches to SelectedRecord before SQLbase's
                ' labels read it.
                If SQLbase.IsTourUp Then
                    frmtour.UpList2(False)
                    frmtour.lblRating.Text = Pool.RTskillRankToShow(SelectedRecord, "", False, False, False, False)
                    frmtour.lblMemFargo.Text = Pool.RTskillRankToShow(SelectedRecord, "", True, False, True, False)
                    If Tour.Tstatus = 0 And Tour.Tlisting = 2 Then
                        frmtour.SkillBubble(True)
                        PanCardLinePassed = SelectedRecord
                    End If
                End If
                SQLbase.lblRating.Text = Pool.RTskillRankToShow(PanCardLinePassed, "", False, False, False, False)
                SQLbase.lblFargoBase.Text = Pool.RTskillRankToShow(PanCardLinePassed, "", True, False, True, False)
            End If
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End If

        ' On a single-player card, CardData is rebuilt as player 1 only, from SelectedRecord or
        ' PanCardLinePassed. ClearCardData empties player 2, so the reload keeps the one-player
        ' layout. HSh, the former loop counter, now holds the slot.
        If FromMemCard Or FromDataCard Then
            If FromMemCard Then HSh = SelectedRecord Else HSh = PanCardLinePassed
            Pool.ClearCardData()
            CardData.Alias1 = Tour.TPlayName(HSh)
            CardData.Fname1 = Tour.TPlayFullName(HSh)
            CardData.Skill1 = Tour.Tskill(HSh)
            CardData.Sex1 = Tour.Tsex(HSh)
            CardData.Line1 = HSh
            CardData.FileID1 = Tour.TPlayNameMainID(HSh)
        End If
        LoadPlayerCard()
        Exit Sub
L0:     ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Player 2's commit path. Its propagation test checks only TRaceArr(3,1), and it has no
    ''' late-entry exit, no origin-specific refresh and no CardData rebuild.
    ''' </summary>
    Private Sub txtSkill2_Leave(sender As Object, e As EventArgs) Handles txtSkill2.Leave
        On Error GoTo L0
        If SkipCode Then
            SkipCode = False
            Exit Sub
        End If
        Dim HSh As Short
        Dim HoldSkill As Boolean = False
        ' A change is saved and redisplayed only when the value actually changed.
        If Val(FargoCSV.Player2Skill) <> Val(txtSkill2.Text) Then HoldSkill = True

        ' A blank comment is again padded to 135 spaces so the fixed slices exist.
        If Trim(Tour.GameComment(CardData.Line2)) = "" Then Tour.GameComment(CardData.Line2) = StrDup(135, " ")
        If Tour.TRaceArr(3, 1) = 1 Then
            'extra code to propagate new rating, localize to tournament
            For HSh = 1 To 64
                If Tour.Tsex(HSh) > 0 Then
                    If Tour.TPlayName(HSh) = Tour.TPlayName(CardData.Line2) Then
                        If Tour.TcalcRando = 5 Then Tour.Tskill(HSh) = Val(txtSkill2.Text)
                        Tour.GameComment(HSh) = Mid(Tour.GameComment(HSh), 1, 125) & Trim(txtSkill2.Text).PadRight(3, " "c) & IIf(chkNew2.Checked, "N ", "F ") & Mid(Tour.GameComment(HSh), 131, 5)
                    End If
                End If
            Next
        Else
            Tour.GameComment(CardData.Line2) = Mid(Tour.GameComment(CardData.Line2), 1, 125) & Trim(txtSkill2.Text).PadRight(3, " "c) & IIf(chkNew2.Checked, "N ", "F ") & Mid(Tour.GameComment(CardData.Line2), 131, 5)
        End If

        If Tour.TcalcRando = 5 Then Tour.Tskill(CardData.Line2) = Val(txtSkill2.Text)
        FargoCSV.Player2Skill = txtSkill2.Text
        lblSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill & IIf(chkNew2.Checked, "*", ""))
        lblSkill2Head.Image = IIf(chkNew2.Checked, labIMER.Image, labImgFG.Image)

        txtSkill2.Visible = False
        lblSkill2.Visible = True
        ' The summary is rebuilt before the save, and the card is reloaded last.
        CheckRatingIn()

        If HoldSkill Then
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias2 Then
                Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line2)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line2, "", False, False, False, False) 'Auto updates display with new skill
                Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line2))
            End If
            Pool.SaveTour(False, False, False) 'save new rating to tournament
            Pool.UpdateRankSkillDisplay(True, True) 'Updates all player's skill/rank
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End If
        LoadPlayerCard()
        Exit Sub
L0:     ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Gives a pressed look by shifting 1 px for one Timer1 tick, then plays the click sound and
    ''' calls BringFargo.
    ''' </summary>
    Private Sub labLink_MouseDown(sender As Object, e As MouseEventArgs) Handles labLink.MouseDown
        PlaySound("Nb1.wav", False)
        labLink.Left += 1
        labLink.Top += 1
        Timer1.Enabled = True
        BringFargo()
    End Sub

    ''' <summary>
    ''' One-shot timer: it turns itself off and restores the position.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        labLink.Left = labLink.Left - 1
        labLink.Top = labLink.Top - 1
    End Sub

    Private Sub lblInfoFG_Click(sender As Object, e As EventArgs) Handles lblInfoFG.Click
        ' The help text depends on whether fetch badges are in use.
        If FargoFetch Then
            RC = MsgBox("Click the round Fargo badge to fetch the player's rating directly from the Fargo database." & vbCrLf & vbCrLf & "Note that the current Fargo-Rating of a player is only stored in the event file, not the database, as it is subject to modification by FargoRate.com in between participation.", vbOKOnly, GameName)
        Else
            RC = MsgBox("Follow this link to the FargoRate App to look-up the player's rating and enter the information in the corresponding boxes." & vbCrLf & vbCrLf & "The current Fargo-Rating of a player is only stored in the event file, not the database, as it is subject to modification by FargoRate.com in between participation." & vbCrLf & vbCrLf & "To update the link to the FargoRate App, select menu ""Tool""-""Open Data Directory"" and modify the file IPoolINIT.txt at the line ""FARGORATINGLINK:"" ", vbOKOnly, GameName)
        End If
    End Sub

    ''' <summary>
    ''' Gives the first-match notice, with an extra reminder when the rating is 0. The pronoun is
    ''' "his" when Tsex is 1 and "her" otherwise.
    ''' </summary>
    Private Sub lblFirst1_Click(sender As Object, e As EventArgs) Handles lblFirst1.Click
        If Val(FargoCSV.Player1Skill) = 0 Then
            RC = MsgBox("This is " & FargoCSV.Player1Name & "'s first match in this event.  Please ensure " & IIf(Tour.Tsex(CardData.Line1) = 1, "his", "her") & " current FargoRate is properly recorded.", vbOKOnly, GameName)
        Else
            RC = MsgBox("This is " & FargoCSV.Player1Name & "'s first match in this event.", vbOKOnly, GameName)
        End If
    End Sub

    Private Sub lblFirst2_Click(sender As Object, e As EventArgs) Handles lblFirst2.Click
        If Val(FargoCSV.Player2Skill) = 0 Then
            RC = MsgBox("This is " & FargoCSV.Player2Name & "'s first match in this event.  Please ensure " & IIf(Tour.Tsex(CardData.Line2) = 1, "his", "her") & " current FargoRate is properly recorded.", vbOKOnly, GameName)
        Else
            RC = MsgBox("This is " & FargoCSV.Player2Name & "'s first match in this event.", vbOKOnly, GameName)
        End If
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        RC = MsgBox("Click the blue-card top-left of the photo to open the player's database record and update his/her information.", vbOKOnly, GameName)
    End Sub

    ''' <summary>
    ''' The message is chosen by TPassTable 15 first, then TcalcRando 5, then the remaining case.
    ''' </summary>
    Private Sub lblNewInfo1_Click(sender As Object, e As EventArgs) Handles lblNewInfo1.Click, lblNewInfo.Click
        If Tour.TPassTable = 15 Then
            RC = MsgBox("If a player is not yet rated at FargoRate, click here to display and use his current local Elo-Rating to set the ""Fair-Match""." & vbCrLf & vbCrLf & "(Note: When the Elo-Rating is selected as a substitute, a ""*"" follows the rating on all screens.)", vbOKOnly, GameName)
        ElseIf Tour.TcalcRando = 5 Then
            RC = MsgBox("If a player is not yet rated at FargoRate, click here to display his current local Elo-Rating as a substitute, or you may leave the field at ""N/A"" since the Fair-Match handicap is not in use.  A player's current Fargo-Rating does not need to be specified during submission." & vbCrLf & vbCrLf & "(Note: When the Elo-Rating is selected as a substitute, a ""*"" follows the rating on all screens.)", vbOKOnly, GameName)
        Else
            RC = MsgBox("Since you are not using the Fargo Fair-Match handicap, and neither displaying the Fargo-Ratings, you may leave the Rating field at ""N/A"".  A player's current Fargo-Rating does not need to be specified during submission.", vbOKOnly, GameName)
        End If
    End Sub

    ''' <summary>
    ''' Switches player 1 between a typed FargoRate value and the Elo substitute.
    ''' </summary>
    Private Sub chkNew1_CheckedChanged(sender As Object, e As EventArgs) Handles chkNew1.CheckedChanged
        ' Changes made by LoadPlayerCard or by the revert below are ignored. The revert sets
        ' SkipCode so this handler returns at once.
        If LoadingCard Then Exit Sub
        If SkipCode Then Exit Sub
        ' Confirmation is asked only when a rating is already shown.
        If chkNew1.Checked And lblSkill1.Text <> "N/A" Then
            RC = MsgBox("A value of " & lblSkill1.Text & " already exist in the Fargo-Rating field for " & Trim(CardData.Alias1) & ", are you sure you wish to override it with the Elo-Rating value?", vbYesNo, GameName)
            If RC = vbNo Then
                SkipCode = True
                chkNew1.Checked = False
                SkipCode = False
                Exit Sub
            End If
        End If
        If chkNew1.Checked Then
            ' Copies the Elo value into the box and commits through Leave, which writes the flag
            ' from Checked. Characters 129-130 are then rewritten for the current slot. Elo "850 "
            ' ends up as the slice "850N ".
            txtSkill1.Text = Val(Mid(Tour.GameComment(CardData.Line1), 131, 4))
            txtSkill1_Leave(sender, e)
            Tour.GameComment(CardData.Line1) = Mid(Tour.GameComment(CardData.Line1), 1, 128) & "N " & Mid(Tour.GameComment(CardData.Line1), 131, 5)
        Else
            ' Unchecking stores "N/A", so the label returns to "N/A".
            txtSkill1.Text = "N/A"
            txtSkill1_Leave(sender, e)
            Tour.GameComment(CardData.Line1) = Mid(Tour.GameComment(CardData.Line1), 1, 128) & "F " & Mid(Tour.GameComment(CardData.Line1), 131, 5)
        End If
        Pool.UpdateRankSkillDisplay(True, True)
        If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias1 Then
            Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line1)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line1, "", False, False, False, False) 'Auto updates display with new skill
            Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line1))
        End If
        LoadPlayerCard()
    End Sub

    ''' <summary>
    ''' Player 2 counterpart of chkNew1_CheckedChanged, with the same guards, confirmation and slice
    ''' rewrite.
    ''' </summary>
    Private Sub chkNew2_CheckedChanged(sender As Object, e As EventArgs) Handles chkNew2.CheckedChanged
        If LoadingCard Then Exit Sub
        If SkipCode Then Exit Sub
        If chkNew2.Checked And lblSkill2.Text <> "N/A" Then
            RC = MsgBox("A value of " & lblSkill2.Text & " already exist in the Fargo-Rating field for " & Trim(CardData.Alias2) & ", are you sure you wish to override it with the Elo-Rating value?", vbYesNo, GameName)
            If RC = vbNo Then
                SkipCode = True
                chkNew2.Checked = False
                SkipCode = False
                Exit Sub
            End If
        End If
        If chkNew2.Checked Then
            txtSkill2.Text = Val(Mid(Tour.GameComment(CardData.Line2), 131, 4))
            txtSkill2_Leave(sender, e)
            Tour.GameComment(CardData.Line2) = Mid(Tour.GameComment(CardData.Line2), 1, 128) & "N " & Mid(Tour.GameComment(CardData.Line2), 131, 5)
        Else
            txtSkill2.Text = "N/A"
            txtSkill2_Leave(sender, e)
            Tour.GameComment(CardData.Line2) = Mid(Tour.GameComment(CardData.Line2), 1, 128) & "F " & Mid(Tour.GameComment(CardData.Line2), 131, 5)
        End If
        Pool.UpdateRankSkillDisplay(True, True)
        If Pool.PlayRoot(SelectedFromMenu).Text = CardData.Alias2 Then
            Pool.lblPicPerson.Text = Trim(Tour.TPlayName(CardData.Line2)) & vbCrLf & Pool.RTskillRankToShow(CardData.Line2, "", False, False, False, False) 'Auto updates display with new skill
            Pool.lblLeague.Text = RTleagueC(Tour.TWorldStd(CardData.Line2))
        End If
        LoadPlayerCard()
    End Sub

    Private Sub lblState1_Click(sender As Object, e As EventArgs) Handles lblState1.Click
        If FargoCSV.Player1State = "?" Then RC = MsgBox("The player's ""State/Prov."" and ""City"" must ALWAYS be specified to ensure positive identification in the FargoRate database." & IIf(Label10.Visible, BlueCardBla, ""), vbOKOnly, GameName)
    End Sub

    Private Sub lblState2_Click(sender As Object, e As EventArgs) Handles lblState2.Click
        If FargoCSV.Player2State = "?" Then RC = MsgBox("The player's ""State/Prov."" and ""City""  must ALWAYS be specified to ensure positive identification in the FargoRate database." & IIf(Label10.Visible, BlueCardBla, ""), vbOKOnly, GameName)
    End Sub

    Private Sub lblCity1_Click(sender As Object, e As EventArgs) Handles lblCity1.Click
        If FargoCSV.Player1City = "?" Then RC = MsgBox("The player's ""State/Prov."" and ""City"" must ALWAYS be specified to ensure positive identification in the FargoRate database." & IIf(Label10.Visible, BlueCardBla, ""), vbOKOnly, GameName)
    End Sub

    Private Sub lblCity2_Click(sender As Object, e As EventArgs) Handles lblCity2.Click
        If FargoCSV.Player2City = "?" Then RC = MsgBox("The player's ""State/Prov."" and ""City"" must ALWAYS be specified to ensure positive identification in the FargoRate database." & IIf(Label10.Visible, BlueCardBla, ""), vbOKOnly, GameName)
    End Sub

    ''' <summary>
    ''' Keeps the Fargo form's prompt box in step with this one.
    ''' </summary>
    Private Sub chkPrompt_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrompt.CheckedChanged
        Fargo.chkPrompt.Checked = chkPrompt.Checked
    End Sub

    ''' <summary>
    ''' FromMNUcall is raised only for the DoCallNEW call with both aliases.
    ''' </summary>
    Private Sub lblDispatch_Click(sender As Object, e As EventArgs) Handles lblDispatch.Click
        FromMNUcall = True
        Pool.DoCallNEW(CardData.Alias1, CardData.Alias2, -1, Pool.HornTime, 0, False, False)
        FromMNUcall = False
    End Sub

    Private Sub lblFetch1_Click(sender As Object, e As EventArgs) Handles lblFetch1.Click
        Dim Var As Short
        ' Warns about an in-progress race before fetching.
        Call WarnRace()
        ' "Seldato Alias: " is 15 characters long, so Mid from 16 recovers the bare alias that
        ' LoadPlayerCard wrote into the label.
        Var = FargoCall(Trim(Mid(lblAlias1.Text, 16)), 0, False, False)
        ' Only a positive FargoCall result is placed in the box and committed through Leave; 0 or
        ' less changes nothing.
        If Var > 0 Then
            txtSkill1.Text = Var
            Application.DoEvents()
            txtSkill1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Player 2 counterpart of the fetch badge: warns, fetches by the alias recovered from the
    ''' label, and commits a positive result through txtSkill2_Leave.
    ''' </summary>
    Private Sub lblFetch2_Click(sender As Object, e As EventArgs) Handles lblFetch2.Click
        Dim Var As Short
        Call WarnRace()
        Var = FargoCall(Trim(Mid(lblAlias2.Text, 16)), 0, False, False)
        If Var > 0 Then
            txtSkill2.Text = Var
            Application.DoEvents()
            txtSkill2_Leave(sender, e)
        End If
    End Sub

End Class
