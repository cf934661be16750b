Imports System.Math
Imports System.IO
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    Public Sub LoadPlayerCard(Optional BlankMe As Boolean = False, Optional FromFrmPool As Boolean = False)
        'I'm the key to assigning the player Fargo, ID number, Race Status, etc. to the record manager.
        'When a selection occurs in the pool-manager drop-down box, or when players are assigned
        'to a match, the PlayerCard details are transferred from the non imaged UniBox to the
        'Record Manager most viable set of criteria is sorted out, so it doesn't matter the case, all
        'correct criteria is sorted out.
        On Error GoTo ErrHnd
        Dim ChopUp As String


        'First determine if we want a blank or loaded card....
        If BlankMe Then
            ' The blank card exits before LoadingCard is set and leaves HoldSTR as it was.
            labLegacy.Visible = True
            labProbFGtop.Text = ""
            labProbFGbot.Text = ""
            lblSelDetail.Text = ""
            lblSelDetail.Enabled = False
            Label9.Enabled = False
            lblHot.Text = "HOT"
            lblMed.Text = "MED"
            lblMild.Text = "MILD"
            picPlay2.Image = Nothing
            picPlay1.Image = Nothing
            lblAlias1.Text = ""
            lblAlias2.Text = ""
            labFGelo1.Text = ""
            labFGelo2.Text = ""
            lblSkill1.Text = ""
            lblSkill2.Text = ""
            lblCP1.Text = ""
            lblCP2.Text = ""
            lblCity1.Text = ""
            lblCity2.Text = ""
            lblState1.Text = ""
            lblState2.Text = ""
            lblCity1.BackColor = FargoBackOk
            lblCity2.BackColor = FargoBackOk
            lblState1.BackColor = FargoBackOk
            lblState2.BackColor = FargoBackOk
            lblID1.Text = ""
            lblID2.Text = ""
            lblMatch.Text = ""
            NDRange.Visible = False
            lblFirst1.Enabled = False
            lblFirst2.Enabled = False
            LabLink.Enabled = False
            lblHot.Enabled = False
            lblMed.Enabled = False
            lblMild.Enabled = False
            lblAuto.Enabled = False
            lblRaceIsSet.Enabled = False
            ' With ShaylaFR the activation hint stays hidden.
            If Not ShaylaFR Then
                lblActivate.Text = "(Interface activates for individual match-selection as event progresses)"
                lblActivate.Visible = True
            Else
                lblActivate.Visible = False
            End If
            lblNewInfo.Enabled = False
            lblNewInfo1.Enabled = False
            txtFM1.Text = ""
            txtFM2.Text = ""
            lblPrint.Visible = False
            lblDispatch.Visible = False
            txtFM1.Enabled = False
            txtFM2.Enabled = False
            picRec1.Enabled = False
            picRec2.Enabled = False
            Label10.Visible = False
            chkNew1.Enabled = False
            chkNew2.Enabled = False
            lblSkill1.Enabled = False
            lblSkill2.Enabled = False
            lblFetch1.Enabled = False
            lblFetch2.Enabled = False
            Exit Sub
        End If

        'We want to load the actual player's Fargo Details
        labLegacy.Visible = False
        lblSelDetail.Enabled = True
        Label9.Enabled = True
        chkNew1.Enabled = True
        chkNew2.Enabled = True
        lblSkill1.Enabled = True
        lblSkill2.Enabled = True
        lblFetch1.Enabled = True
        lblFetch2.Enabled = True
        txtFM1.Enabled = True
        txtFM2.Enabled = True
        picRec1.Enabled = True
        picRec2.Enabled = True
        Label10.Visible = True
        LabLink.Enabled = True
        lblHot.Enabled = True
        lblMed.Enabled = True
        lblMild.Enabled = True
        lblAuto.Enabled = True
        lblActivate.Visible = False
        lblNewInfo.Enabled = True
        lblNewInfo1.Enabled = True
        lblRaceIsSet.Enabled = True
        NDRange.Visible = True
        panFlavour.Visible = False
        ' This stays True from here until just before the ShaylaFR branch.
        LoadingCard = True

        ' From the pool form the pictures, aliases, Elo and tooltips are left as the previous load
        ' set them.
        If FromFrmPool Then
            'The user is calling from the form 1 vs 1 when the text box has changed.
            'We already have all we need from this point forward...
        Else
            If IsTourSim Then
                'This is the Simulator interface
                ImaIndex = TomPic(CardData.Line1)
                ' A first name ending in "." selects the offset picture set.
                If RRight(Trim(CardData.Fname1), 1) = "." Then ImaIndex += SimPicVariety
                ' picPerson is shared scratch space, so each player's image must be fitted before
                ' the next one is loaded into it.
                Pool.picPerson.Image = Pool.ImageList4.Images(ImaIndex)
                FitMyPic(Pool.picPerson, picPlay1)
                ImaIndex = TomPic(CardData.Line2)
                If RRight(Trim(CardData.Fname2), 1) = "." Then ImaIndex += SimPicVariety
                Pool.picPerson.Image = Pool.ImageList4.Images(ImaIndex)
                FitMyPic(Pool.picPerson, picPlay2)
            Else
                'This is a regular tournament interface...
                If Setting.MiscBool(9) Then
                    ' The photo file is named by the trimmed tournament name with ".jpg". A
                    ' missing file or a False setting falls back to LoadDumPicPerson.
                    If File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line1)) & ".jpg") Then
                        LoadFSpic(Pool.picPerson, GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line1)) & ".jpg")
                        FitMyPic(Pool.picPerson, picPlay1)
                    Else
                        Pool.LoadDumPicPerson(picPlay1, CardData.Line1, False)
                    End If
                Else
                    Pool.LoadDumPicPerson(picPlay1, CardData.Line1, False)
                End If

                If Setting.MiscBool(9) Then
                    If File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line2)) & ".jpg") Then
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
            ' Elo sits at positions 131-134 of the game comment. Val takes the leading number and
            ' shows 0 when the field is blank or not numeric.
            labFGelo1.Text = "Elo" & Chr(13) & Chr(10) & Val(Mid(Tour.GameComment(CardData.Line1), 131, 4))
            labFGelo2.Text = "Elo" & Chr(13) & Chr(10) & Val(Mid(Tour.GameComment(CardData.Line2), 131, 4))
            ToolTip1.SetToolTip(picRec1, "Open " & Trim(CardData.Alias1) & "'s Record...")
            ToolTip1.SetToolTip(picRec2, "Open " & Trim(CardData.Alias2) & "'s Record...")
        End If

        'Compute required information from a standard Fargo formatted record.
        Pool.ClearFargoCSV()
        ' Skill sits at positions 126-128, and position 129 holds "N" for a new player. A skill of
        ' 0 or blank shows "N/A". Otherwise an asterisk is added for new players.
        FargoCSV.Player1Skill = Trim(Mid(Tour.GameComment(CardData.Line1), 126, 3))
        FargoCSV.Player2Skill = Trim(Mid(Tour.GameComment(CardData.Line2), 126, 3))
        chkNew1.Checked = IIf(Mid(Tour.GameComment(CardData.Line1), 129, 1) = "N", True, False)
        chkNew2.Checked = IIf(Mid(Tour.GameComment(CardData.Line2), 129, 1) = "N", True, False)
        lblSkill1.Text = IIf(Val(FargoCSV.Player1Skill) = 0, "N/A", FargoCSV.Player1Skill & IIf(chkNew1.Checked, "*", ""))
        lblSkill2.Text = IIf(Val(FargoCSV.Player2Skill) = 0, "N/A", FargoCSV.Player2Skill & IIf(chkNew2.Checked, "*", ""))
        lblSkill1Head.Image = IIf(chkNew1.Checked, labIMER.Image, labImgFG.Image)
        lblSkill2Head.Image = IIf(chkNew2.Checked, labIMER.Image, labImgFG.Image)
        If IsTourSim Then
            'Tournament simulator...
            FargoCSV.Player1ID = ""
            FargoCSV.Player1State = "Ontario"
            FargoCSV.Player1Name = Trim(CardData.Alias1)
            FargoCSV.Player1City = "Ottawa"
            FargoCSV.Player2ID = ""
            FargoCSV.Player2State = "Ontario"
            FargoCSV.Player2Name = Trim(CardData.Alias2)
            FargoCSV.Player2City = "Ottawa"
        Else
            'Regular tournament...
            If GetContact(Trim(CardData.Alias1), False, False, True, False, False, False, False) = "XXX" Then
                FargoCSV.Player1ID = "UNKNOWN"
                FargoCSV.Player1State = "UNKNOWN"
                FargoCSV.Player1Name = "UNKNOWN"
                FargoCSV.Player1City = "UNKNOWN"
            End If

            If GetContact(Trim(CardData.Alias2), False, False, False, True, False, False, False) = "XXX" Then
                FargoCSV.Player2ID = "UNKNOWN"
                FargoCSV.Player2State = "UNKNOWN"
                FargoCSV.Player2Name = "UNKNOWN"
                FargoCSV.Player2City = "UNKNOWN"
            End If
        End If

        lblCP1.Text = "Name: " & FargoCSV.Player1Name
        lblCP2.Text = "Name: " & FargoCSV.Player2Name
        lblCity1.Text = "City: " & FargoCSV.Player1City
        lblCity2.Text = "City: " & FargoCSV.Player2City
        lblState1.Text = "State/Prov.: " & FargoCSV.Player1State
        lblState2.Text = "State/Prov.: " & FargoCSV.Player2State
        lblID1.Text = "Fargo ID#: " & FargoCSV.Player1ID
        lblID2.Text = "Fargo ID#: " & FargoCSV.Player2ID
        ' "?" marks a missing city or state, while the name uses "UNKNOWN"; each is coloured
        ' against its own marker.
        lblState1.BackColor = IIf(FargoCSV.Player1State = "?", FargoBackBad, FargoBackOk)
        lblState2.BackColor = IIf(FargoCSV.Player2State = "?", FargoBackBad, FargoBackOk)
        lblCity1.BackColor = IIf(FargoCSV.Player1City = "?", FargoBackBad, FargoBackOk)
        lblCity2.BackColor = IIf(FargoCSV.Player2City = "?", FargoBackBad, FargoBackOk)
        lblCP1.BackColor = IIf(FargoCSV.Player1Name = "UNKNOWN", FargoBackBad, FargoBackOk)
        lblCP2.BackColor = IIf(FargoCSV.Player2Name = "UNKNOWN", FargoBackBad, FargoBackOk)

        'Check to see if this match was already decided without playing...
        lblSkill1.Visible = True
        lblSkill2.Visible = True
        If Tour.Tsingle = 5 And Tour.TRaceArr(3, 1) = 1 Then
            lblMatch.Text = ""
        Else
            If Tour.Tsingle = 5 Then
                'We have an elimination-per-set tournament... 05/25/08
                lblMatch.Text = "(Round #: " & CStr(RoundInPlay) & ")"
            Else
                ' WhoIsRight is read after WhoIs runs in this same expression.
                lblMatch.Text = "(Position: " & Pool.WhoIs(Pool.TopPlayID(CardData.MatchNumber), 0, True, False, False) &
                    IIf(WhoIsRight, " Winner Side)", " Loser Side)")
            End If
        End If


        '**********************************
        'The following is new information
        '03/08/2011 4.2.1.8
        CheckRatingIn()

        'Race Data sits in Tour, and MachStartAt array, here we try to sort that out...
        If Tour.MachStartAt(CardData.MatchNumber) = "" Then
            ' The race record keeps its race text from position 43. The first 42 characters are
            ' padding here, so Mid(...,43,12) matches the 12-letter "RACE NOT SET" below. This
            ' must follow CheckRatingIn and the skill fields it reads.
            Tour.MachStartAt(CardData.MatchNumber) = StrDup(42, " ") & "RACE NOT SET"
        End If
        ' From position 43 the text splits on commas. A first piece of "7-5" gives txtFM1 "7" and
        ' txtFM2 "5". "RACE NOT SET" splits into one element, which the ShaylaFR branch tests by
        ' count.
        TrueStrSplit = Split(Trim(Mid(Tour.MachStartAt(CardData.MatchNumber), 43)), ",")
        ChopUp = TrueStrSplit(0)

        If Tour.MachStartAt(CardData.MatchNumber) = "" Then
            Tour.MachStartAt(CardData.MatchNumber) = StrDup(42, " ") & "RACE NOT SET"
        End If
        If Mid(Tour.MachStartAt(CardData.MatchNumber), 43, 12) = "RACE NOT SET" Then
            'Default position....
            txtFM1.Text = ""
            txtFM2.Text = ""
            labProbFGtop.Text = ""
            labProbFGbot.Text = ""
        Else
            'Update the race field
            txtFM1.Text = Mid(ChopUp, 1, InStr(ChopUp, "-") - 1)
            txtFM2.Text = Mid(ChopUp, InStr(ChopUp, "-") + 1)
            UpdateRaceField()
        End If

        'IF the left player is a winner show the print-race printer and dispatch panel.  04/06/08
        If Pool.PlayRoot(Pool.TopPlayID(CardData.MatchNumber)).BackColor = SchemeCol(2) Then
            lblPrint.Visible = True
            lblDispatch.Visible = True
        End If

        ' 1 enables only the first player, 2 only the second, and 3 both. Any other value leaves
        ' both as they were.
        Select Case Pool.IsFirstMatch()
            Case 0
                lblFirst1.Enabled = False
                lblFirst2.Enabled = False
            Case 1
                lblFirst1.Enabled = True
                lblFirst2.Enabled = False
            Case 2
                lblFirst1.Enabled = False
                lblFirst2.Enabled = True
            Case 3
                lblFirst1.Enabled = True
                lblFirst2.Enabled = True
        End Select
        ' The warnings follow the name alone. In the simulator the name is the alias, so they stay
        ' hidden there.
        labWarn1.Visible = If(FargoCSV.Player1Name = "UNKNOWN", True, False)
        labWarn2.Visible = If(FargoCSV.Player2Name = "UNKNOWN", True, False)

        ' Keep the NDRange assignment between SkipCode True and False.
        SkipCode = True
        ' Setting Value outside NDRange's Minimum..Maximum throws. The handler resumes on the next
        ' line with the old value, so the compare fails and the gold colour marks that the range
        ' did not take.
        NDRange.Value = CardData.RaceRange
        If NDRange.Value = CardData.RaceRange Then
            lblAuto.ForeColor = Color.LightGray
            NDRange.ForeColor = Color.LightGray
        Else
            lblAuto.ForeColor = Color.Gold
            NDRange.ForeColor = Color.Gold
        End If
        SkipCode = False

        'Okay we have the race if any loaded, BUT there is more than one flavour of the race
        'It may be advisable to examine other flavours of the (lower race wins)....
        'IF PlayID Loads and we have MildPlayID and HotPlayID

        'This is new 05/08/08 So we load the flavour of the other races to show players
        If HoldSTR = "" Then
            GetFRace(70, "MILD", True)
            GetFRace(60, "MED", True)
            GetFRace(50, "HOT", True)
        Else
            lblHot.Text = "HOT"
            lblMed.Text = "MED"
            lblMild.Text = "MILD"
        End If
        ' This is cleared before the ShaylaFR branch, so the GetFRace calls there run with
        ' LoadingCard False. The preview calls above ran with it True.
        LoadingCard = False
        ' The managed race applies only when the stored race split into fewer than 10 pieces.
        If ShaylaFR Then
            'This branch is if we have the tournament option "Preview and override races."
            'Option says allow a preview of all stored races and force race assignment same race
            'for all (may want to override CardData.Line1 > cardData.Line2 tradition).

            'If we have a stored race we just load,
            'If no stored race, we add a race sequential to what was loaded for this round
            'You can force all players to play the same race each semi-final by setting
            'consecutive races, then for true FR you must play CardData.Line1 and you can choose
            'the default END of your semi-final or change this, ie. second site more frames controls race.

            If TrueStrSplit.Length < 10 Then
                ' This is the Managed Race Routine 06/08/08 4.1.0 Update

                ' Check if we have a tweak (end result)
                If HoldSTR = "" Then
                    ' A 0 is rewritten to 2, so later cards take the MED case directly. Values
                    ' outside 0-3 load no race.
                    Select Case Tour.TRaceArr(3, 21)
                        Case 0
                            'We are currently forcing nothing...
                            Tour.TRaceArr(3, 21) = 2
                            GetFRace(60, "MED", False)
                        Case 1
                            'We are forcing the lower race...
                            GetFRace(50, "HOT", False)
                        Case 2
                            'We are just loading the medium flavour...
                            GetFRace(60, "MED", False)
                        Case 3
                            'We are forcing the higher race...
                            GetFRace(70, "MILD", False)
                    End Select
                Else
                    'We want to turn things to default as we have loaded the race...
                    lblRaceIsSet.Visible = False
                    lblSelDetail.Text = ""
                End If
            End If
        End If

        Exit Sub
ErrHnd:
        ' The error number is saved before ErrorNotice is called and put back afterwards. Resume
        ' Next then skips only the failing step, so the rest of the card still loads and
        ' LoadingCard is still cleared below.
        Dim errnum As Integer = Err.Number
        Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
        ErrorNotice(errnum, methodName)
        Err.Number = errnum
        Resume Next
    End Sub


    ''' <summary>
    ''' Builds HoldSTR for LoadPlayerCard, and must run after FargoCSV skills are filled. HoldSTR is
    ''' non-empty only when TPassTable is 15 and at least one player's skill reads 0. Each line then
    ''' starts with vbCrLf, e.g. one unrated player gives CrLf "A has no rating." CrLf "B's rating:
    ''' 520".
    ''' </summary>
    Private Sub CheckRatingIn()
        HoldSTR = ""
        If Tour.TPassTable = 15 Then
            If Val(FargoCSV.Player1Skill) = 0 Or
                Val(FargoCSV.Player2Skill) = 0 Then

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
End Class
