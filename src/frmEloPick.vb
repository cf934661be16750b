''' <summary>
''' Lets the user pick a new Elo rating for the player at GetLineID from a list of ratings from 80
''' to 820, each shown with its Skill-A equivalent. Load fills the list and the parallel EloIndexVal
''' array, then preselects the current rating. Selecting an entry enables the update button only
''' when the chosen value differs from the stored one. The button writes the value back and closes
''' the form. When InjectAlt is set, the rating is read from characters 131–135 of the player's
''' GameComment; otherwise it is read from Tskill.
''' </summary>
Public Class frmEloPick

    ''' <summary>
    ''' HoldSKA, CurSKA and CountSKA track runs of equal Skill-A values while the list is built, and
    ''' EloX is the next list index.
    ''' </summary>
    Private HoldSKA, CurSKA, CountSKA, EloX As Short
    ''' <summary>
    ''' Maps each list index to its rating. 75 entries (80 to 820 in steps of 10) fit in the 101
    ''' slots.
    ''' </summary>
    Private EloIndexVal(100) As Short
    Private CurrentEloIndex As Short

    Private Sub frmEloPick_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Disposes the form as soon as it starts closing, so each opening builds a fresh instance.
        MyBase.Dispose()

    End Sub

    Private Sub frmEloPick_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo NotifyError

        ' Centres the form horizontally over Pool and places it a third of the way down Lheight,
        ' never above the top edge.
        Left = Pool.Left + (Pool.Width - Width) / 2
        Top = (Lheight - Height) / 3

        If Top < 0 Then Top = 0

        Icon = Pool.Icon
        Text = MeText() & " / Elo-Rating live editing"

        Pool.GetMainId(Pool.PlayRoot(SelectedFromMenu).Text, False, False, False, False)

        Dim Count As Short
        Dim Found As Boolean

        For Count = 80 To 820 Step 10

            ' Rows whose Skill-A equals the previous row's get one more asterisk per repeat. For
            ' example, if 90 and 100 both map to the same value as 80, they show "*" and "**".
            HoldSKA = Pool.EloToSKA(Count)

            If HoldSKA <> CurSKA Then
                CountSKA = 0
                CurSKA = HoldSKA
            Else
                CountSKA += 1
            End If

            lstEloPick.Items.Add(Trim(Str(Count)).PadLeft(3, " "c) & " / Skill-A " & CurSKA & StrDup(CountSKA, "*"))
            ' List index and EloIndexVal index advance together through EloX, so SelectedIndex
            ' always addresses the matching rating.
            EloIndexVal(EloX) = Count

            If InjectAlt Then

                ' Found is False until a match, so the first entry at or above the
                ' stored rating is chosen. A rating above 820 never matches and leaves entry 0
                ' (80) selected.
                If Not Found And Count >= Val(Trim(Mid(Tour.GameComment(GetLineID), 131, 5))) Then
                    CurrentEloIndex = EloX
                    Found = True
                End If

            ElseIf Not Found And Count >= Tour.Tskill(GetLineID) Then
                CurrentEloIndex = EloX
                Found = True
            End If

            EloX += CShort(1)

        Next Count

        ' Setting the index raises SelectedIndexChanged, which sets the button's text and enabled
        ' state for the preselected rating.
        lstEloPick.SelectedIndex = CurrentEloIndex
        UpGuy()

        Exit Sub

NotifyError:
        ' Resume Next continues with the statement after the failing one, so the form still opens
        ' after a reported error.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub UpGuy()

        If InjectAlt Then

            lblGuy.Text = Tour.TPlayFullName(GetLineID) & vbCrLf & "Current Elo-Rating: " & Val(Trim(Mid(Tour.GameComment(GetLineID), 131, 5)))

        Else
            lblGuy.Text = Tour.TPlayFullName(GetLineID) & vbCrLf & "Current Elo-Rating: " & Tour.Tskill(GetLineID)
        End If

    End Sub

    Private Sub butUpElo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpElo.Click

        On Error GoTo NotifyError

        ' Keeps the first 130 characters of GameComment and stores the rating, left-aligned in
        ' four characters, followed by ForceEloChar. This is the same field that the InjectAlt
        ' paths read back with Mid(…, 131, 5).
        Tour.GameComment(GetLineID) = Mid$(Tour.GameComment(GetLineID), 1, 130) & Trim(Str(EloIndexVal(lstEloPick.SelectedIndex))).PadRight(4, " "c) & ForceEloChar

        If InjectAlt Then
            ' Under InjectAlt, Tskill is also updated only when TcalcRando is 6. Otherwise Tskill
            ' is always updated.
            If Tour.TcalcRando = 6 Then Tour.Tskill(GetLineID) = EloIndexVal(lstEloPick.SelectedIndex)
        Else : Tour.Tskill(GetLineID) = EloIndexVal(lstEloPick.SelectedIndex)
        End If

        UpGuy()

        butUpElo.Enabled = False

        ' The small-panel Elo label is refreshed only while that panel is shown with a positive
        ' picTiny tag. It shows N/A for team events or when TRanMan is 4.
        If Pool.panPic.Visible And Pool.picTiny.Tag > 0 Then

            If Not Tour.Tteam And Tour.TRanMan <> 4 Then
                Pool.lblEloMe.Text = ":" & Trim(Mid(Tour.GameComment(GetLineID), 131, 5))
            Else : Pool.lblEloMe.Text = ":N/A"
            End If

        End If

        If InjectAlt Then

            ' The message reports the new rating and its Skill-A equivalent, using the player's
            ' sex for the pronouns.
            RC = MsgBox("Effective as of this match, " & Tour.TPlayFullName(GetLineID) & " will continue competing as an Elo-Rated " & Val(Trim(Mid(Tour.GameComment(GetLineID), 131, 5))) & " (Equivalent of " & Pool.EloToSKA(Val(Trim(Mid(Tour.GameComment(GetLineID), 131, 5)))) & ")." & vbCrLf & vbCrLf & "Seldato will automatically update " & IIf(Tour.Tsex(GetLineID) = 1, "his", "her") & " database record with " & IIf(Tour.Tsex(GetLineID) = 1, "his", "her") & " final Elo skill value at the end of this event, at which point you may also get a suggestion (red-flag) to adjust " & IIf(Tour.Tsex(GetLineID) = 1, "his", "her") & " Skill-A accordingly.", vbOKOnly, GameName)

        Else : RC = MsgBox("Effective as of this match, " & Tour.TPlayFullName(GetLineID) & " will continue competing as an Elo-Rated " & Tour.Tskill(GetLineID) & " (Equivalent of " & Pool.EloToSKA(Tour.Tskill(GetLineID)) & ")." & vbCrLf & vbCrLf & "Seldato will automatically update " & IIf(Tour.Tsex(GetLineID) = 1, "his", "her") & " database record with " & IIf(Tour.Tsex(GetLineID) = 1, "his", "her") & " final Elo skill value at the end of this event, at which point you may also get a suggestion (red-flag) to adjust " & IIf(Tour.Tsex(GetLineID) = 1, "his", "her") & " Skill-A accordingly.", vbOKOnly, GameName)
        End If

        Me.Close()
        Exit Sub

NotifyError:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub

    Private Sub lstEloPick_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEloPick.SelectedIndexChanged

        On Error GoTo NotifyError

        If InjectAlt Then

            ' Compares the stored rating with the highlighted one. The button is enabled only for
            ' a real change, so picking the current rating cannot trigger a pointless update.
            If Val(Trim(Mid(Tour.GameComment(GetLineID), 131, 5))) <> EloIndexVal(lstEloPick.SelectedIndex) Then

                butUpElo.Enabled = True
                butUpElo.Text = "Update " & Tour.TPlayName(GetLineID) & " to Elo " & EloIndexVal(lstEloPick.SelectedIndex)

            Else
                butUpElo.Enabled = False
                butUpElo.Text = "Select new Elo-Rating for " & Tour.TPlayName(GetLineID)
            End If

        ElseIf Tour.Tskill(GetLineID) <> EloIndexVal(lstEloPick.SelectedIndex) Then

            butUpElo.Enabled = True
            butUpElo.Text = "Update " & Tour.TPlayName(GetLineID) & " to Elo " & EloIndexVal(lstEloPick.SelectedIndex)

        Else
            butUpElo.Enabled = False
            butUpElo.Text = "Select new Elo-Rating for " & Tour.TPlayName(GetLineID)
        End If

        Exit Sub

NotifyError:
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next

    End Sub

End Class
