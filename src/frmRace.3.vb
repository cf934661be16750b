' Backs the race-setup and rating panel of the match form: the range spinner's handlers, writing
' the chosen race into the match schedule, clearing the rating fields, loading both players'
' photos, and the race win probability. ValueChanged sets NDchanged and Click reads and clears it,
' so a click right after a value change shows no help. Flags SkipCode, LoadingCard and Loading
' keep code-driven value changes from recomputing races. Prob reads and writes the shared fields
' R1, R2, E1, E2, ProbTop and ProbBot.
Imports System.IO


Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

#Region "Fargo Racing"

    Private Sub NDRange_Click(sender As Object, e As EventArgs) Handles NDRange.Click
        picGuard.Focus()
        ' When ShaylaFR is set, only the bracket-range explanation is shown, whatever the other
        ' flags hold.
        If ShaylaFR Then
            RC = MsgBox("The Range shown here corresponds to the Range specified at the top of the bracket for this match.  Bracket Ranges are adjusted the same way as the races. The MILD/MED/HOT values computed here are based on this range." & vbCrLf & vbCrLf & "Note: Although allowed, the bracket Ranges should not be modified once the players have reached the bracket section to avoid any confusion.", vbOKOnly, GameName)
        Else
            Dim Txt1 As String = vbCrLf & vbCrLf & "For example; Although your current range for the bracket is ""Range: " & CardData.RaceRange & """ (as shown at the top of the bracket), when 2 competitors are above 500 you may want to select from a higher range, and from a lower range for less skilled players."
            ' A click that comes after a value change only resets NDchanged, so changing the value
            ' shows no hint.
            If NDchanged = False And picHideArrows.Visible Then
                ' An empty HoldSTR is the same test that lets ValueChanged compute races, so the
                ' hint says whether ratings are usable yet.
                If HoldSTR = "" Then
                    RC = MsgBox("Double-click the ""Range"" label if you wish to select a race from a different (R)ange." & Txt1, vbOKOnly, GameName)
                Else
                    RC = MsgBox("Once both players have a valid Fargo-Rating, double-click the ""Range"" label if you wish to select a race from a different (R)ange." & Txt1, vbOKOnly, GameName)
                End If
            Else
                NDchanged = False
            End If
        End If
    End Sub

    Private Sub NDRange_ValueChanged(sender As Object, e As EventArgs) Handles NDRange.ValueChanged
        ' Changes made while loading or under SkipCode are ignored, so only user edits set
        ' NDchanged and recompute.
        If Not (SkipCode Or LoadingCard Or Loading) Then
            NDchanged = True
            CheckRatingIn()
            If HoldSTR = "" Then
                GetFRace(70, "MILD", True)
                GetFRace(60, "MED", True)
                GetFRace(50, "HOT", True)
                ' Gold marks a range that differs from the card's bracket range; gray means they
                ' match.
                If NDRange.Value = CardData.RaceRange Then
                    lblAuto.ForeColor = Color.LightGray
                    NDRange.ForeColor = Color.LightGray
                Else
                    lblAuto.ForeColor = Color.Gold
                    NDRange.ForeColor = Color.Gold
                End If
            Else
                ' With HoldSTR set no races are computed, so the labels fall back to their bare
                ' names.
                lblHot.Text = "HOT"
                lblMed.Text = "MED"
                lblMild.Text = "MILD"
            End If
        End If
    End Sub

    Private Sub SetEqualMatch()
        ' An empty entry is first filled with 42 spaces and a placeholder, so that Mid always has
        ' a 42-character prefix to keep. The race text then replaces column 43 onward, padded to
        ' 12, e.g. "7" and "5" give "7-5" plus nine spaces.
        If Tour.MachStartAt(CardData.MatchNumber) = "" Then Tour.MachStartAt(CardData.MatchNumber) = StrDup(42, " ") & "RACE NOT SET"
        Tour.MachStartAt(CardData.MatchNumber) = Mid(Tour.MachStartAt(CardData.MatchNumber), 1, 42) _
            & (LBtxtRaceto1.Text & "-" & LBtxtRaceto2.Text).PadRight(12, " ")
        UpdateSpot()
    End Sub

    Private Sub ClearEloField()
        lblEloAlias1.Text = ""
        lblEloAlias2.Text = ""

        LBtxtRating1.Text = ""
        LBtxtRating2.Text = ""
        LBtxtExpected1.Text = ""
        LBtxtExpected2.Text = ""
        LBtxtRaceto1.Text = ""
        LBtxtRaceto2.Text = ""
        LBtxtWBestOf1.Text = ""
        LBtxtWBestOf2.Text = ""
        LBtxtGW1.Text = ""
        LBtxtGW2.Text = ""
        LBtxtPerf1.Text = ""
        LBtxtPerf2.Text = ""
        LBtxtAdjust1.Text = ""
        LBtxtAdjust2.Text = ""
        LBtxtNewRating1.Text = ""
        LBtxtNewRating2.Text = ""
        ' Clears the adjustment icons and hides both rate panels, so nothing from the previous
        ' match stays visible.
        LBtxtAdjust1.Image = Nothing
        LBtxtAdjust2.Image = Nothing
        PanRate1.Visible = False
        PanRate2.Visible = False
    End Sub

    Private Sub LoadEloPhoto()
        If IsTourSim Then
            ' In simulation mode the photo comes from an image list index, shifted by
            ' SimPicVariety when the first name ends in a period.
            ImaIndex = TomPic(CardData.Line1)
            If RRight(Trim(CardData.Fname1), 1) = "." Then ImaIndex += SimPicVariety
            ' Pool.picPerson is a scratch picture reused for both players, so each image is fitted
            ' into its target before the next one is loaded.
            Pool.picPerson.Image = Pool.ImageList4.Images(ImaIndex)
            FitMyPic(Pool.picPerson, PicPlay1Elo)

            ImaIndex = TomPic(CardData.Line2)
            If RRight(Trim(CardData.Fname2), 1) = "." Then ImaIndex += SimPicVariety
            Pool.picPerson.Image = Pool.ImageList4.Images(ImaIndex)
            FitMyPic(Pool.picPerson, PicPlay2Elo)
        Else
            ' MiscBool(9) allows a .jpg named after the trimmed player name; if it is off or the
            ' file is absent, LoadDumPicPerson fills the box.
            If Setting.MiscBool(9) = True Then
                If File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line1)) & ".jpg") Then
                    LoadFSpic(Pool.picPerson, GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line1)) & ".jpg")
                    FitMyPic(Pool.picPerson, PicPlay1Elo)
                Else
                    Pool.LoadDumPicPerson(PicPlay1Elo, CardData.Line1, False)
                End If
            Else
                Pool.LoadDumPicPerson(PicPlay1Elo, CardData.Line1, False)
            End If

            If Setting.MiscBool(9) = True Then
                If File.Exists(GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line2)) & ".jpg") Then
                    LoadFSpic(Pool.picPerson, GamePath & PicPath & Trim(Tour.TPlayName(CardData.Line2)) & ".jpg")
                    FitMyPic(Pool.picPerson, PicPlay2Elo)
                Else
                    Pool.LoadDumPicPerson(PicPlay2Elo, CardData.Line2, False)
                End If
            Else
                Pool.LoadDumPicPerson(PicPlay2Elo, CardData.Line2, False)
            End If
        End If
    End Sub

#End Region
#Region "Rating"

    Private Sub labReport1_Click(sender As Object, e As EventArgs) Handles labReport1.Click
        ' Both report labels make the same call and differ only in alias and line.
        Pool.RunThroughLog(CardData.Alias1, 1, CardData.Line1, False, False, False, 0, False)
    End Sub

    Private Sub labReport2_Click(sender As Object, e As EventArgs) Handles labReport2.Click
        Pool.RunThroughLog(CardData.Alias2, 1, CardData.Line2, False, False, False, 0, False)
    End Sub

    Private Sub SetRatingText(OneOrTwo As Short)
        If OneOrTwo = 1 Then
            ' TPassTable 0 to 13 appends the EloToSKA value, 14 appends the EloToNapa value, and
            ' any other table shows the bare rating.
            Select Case Tour.TPassTable
                Case 0 To 13
                    LBtxtRating1.Text = User1Rating & " (C" & Pool.EloToSKA(User1Rating) & ")"
                Case 14
                    LBtxtRating1.Text = User1Rating & " (C" & Pool.EloToNapa(User1Rating) & ")"
                Case Else
                    LBtxtRating1.Text = User1Rating
            End Select
        Else
            Select Case Tour.TPassTable
                Case 0 To 13
                    LBtxtRating2.Text = User2Rating & " (C" & Pool.EloToSKA(User2Rating) & ")"
                Case 14
                    LBtxtRating2.Text = User2Rating & " (C" & Pool.EloToNapa(User2Rating) & ")"
                Case Else
                    LBtxtRating2.Text = User2Rating
            End Select
        End If
    End Sub

    Private Sub Prob(TopRun As Short, BotRun As Short, Optional Rate1 As Short = 0, Optional Rate2 As Short = 0)
        Dim N, I, J As Short
        Dim Pd(,) As Double
        Dim ProbIn As Double
        Dim Vc As Short
        Dim C1 As Double


        'setup tour rating
        N = TopRun
        ReDim Pd(N, N)
        Vc = 333                        'rating scale
        ' Expected scores are rebuilt only when both ratings are positive; otherwise the E1 and E2
        ' left by an earlier call are used. A 333-point gap gives R1/R2 = 10, so E1 = 10/11, about
        ' 0.909.
        If Rate1 > 0 And Rate2 > 0 Then
            R1 = 10 ^ (CDbl(Rate1) / CDbl(Vc))
            R2 = 10 ^ (CDbl(Rate2) / CDbl(Vc))
            E1 = R1 / (R1 + R2)
            E2 = R2 / (R1 + R2)
        End If


        'tour SVF
        I = 0
        J = TopRun - BotRun
        ' The larger expected score is used as the per-game win chance of the player who races to
        ' TopRun.
        If E1 >= E2 Then ProbIn = E1
        If E1 < E2 Then ProbIn = E2
        For I = 0 To N
            Pd(I, N) = 0
            Pd(N, I) = 1
        Next I
        ' Starting J at TopRun - BotRun gives the opponent that many games up front, so they need
        ' only BotRun wins. For TopRun 2, BotRun 1 and chance 0.6, Pd(1,1) = 0.6 and Pd(0,1) =
        ' 0.36.
        For I = N - 1 To 0 Step -1
            For J = N - 1 To TopRun - BotRun Step -1
                Pd(I, J) = ProbIn * Pd(I + 1, J) + (1 - ProbIn) * Pd(I, J + 1)
            Next J
        Next I
        C1 = Pd(0, TopRun - BotRun)
        ' The result is a percentage rounded to one decimal, and ProbBot is its complement.
        ProbTop = Math.Round((C1 * 100), 1, MidpointRounding.AwayFromZero)
        ProbBot = 100 - ProbTop
        If ProbTop > 99 Then 'I'd like to see game upset odds, but can't see two 9's. 99's fine
            ProbTop = 99
            ProbBot = 1
        End If
    End Sub

#End Region

End Class
