' Fills the record form's country, state, province and skill pickers, reacts to changes in them,
' and turns a street string into a female/male count label. LoadCountry fills the lists. The
' country change handler shows the flag, switches which state input is visible, and calls
' SetCarrier to set the carrier indicator image. SaveCountry later copies the chosen values into
' txtState and txtCountry, turning placeholder entries into empty strings. The change handlers
' share the LoadRecord and LoadForm flags: while either is set they return before enabling
' btnUpdate, so filling the form from code does not mark the record as edited.
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    Private Sub LoadCountry()
        ' The placeholder text, with its leading space, must match exactly the strings that
        ' SaveCountry compares against.
        cmbCountry.Items.Add(" Select Country")
        Dim icount As Int16 = 0
        For Each key In CountFlag.Keys()
            icount += 1
            cmbCountry.Items.Add(key)
        Next

        USAindex = 210
        CNDindex = 36

        ' Item 0 of each list is a placeholder, so SaveCountry stores an empty state when it is
        ' still selected.
        cmbState.Items.Add(" Select State")
        cmbState.Items.Add("Alabama")
        cmbState.Items.Add("Alaska")
        cmbState.Items.Add("Arkansas")
        cmbState.Items.Add("Arizona")
        cmbState.Items.Add("California")
        cmbState.Items.Add("Colorado")
        cmbState.Items.Add("Connecticut")
        cmbState.Items.Add("Dist. of Columbia")
        cmbState.Items.Add("Delaware")
        cmbState.Items.Add("Florida")
        cmbState.Items.Add("Georgia")
        cmbState.Items.Add("Hawaii")
        cmbState.Items.Add("Idaho")
        cmbState.Items.Add("Iowa")
        cmbState.Items.Add("Illinois")
        cmbState.Items.Add("Indiana")
        cmbState.Items.Add("Kansas")
        cmbState.Items.Add("Kentucky")
        cmbState.Items.Add("Louisiana")
        cmbState.Items.Add("Massachusetts")
        cmbState.Items.Add("Maryland")
        cmbState.Items.Add("Maine")
        cmbState.Items.Add("Michigan")
        cmbState.Items.Add("Missouri")
        cmbState.Items.Add("Minnesota")
        cmbState.Items.Add("Mississippi")
        cmbState.Items.Add("Montana")
        cmbState.Items.Add("North Carolina")
        cmbState.Items.Add("North Dakota")
        cmbState.Items.Add("Nebraska")
        cmbState.Items.Add("New Hampshire")
        cmbState.Items.Add("New Jersey")
        cmbState.Items.Add("New Mexico")
        cmbState.Items.Add("New York")
        cmbState.Items.Add("Nevada")
        cmbState.Items.Add("Ohio")
        cmbState.Items.Add("Oklahoma")
        cmbState.Items.Add("Oregon")
        cmbState.Items.Add("Pennsylvania")
        cmbState.Items.Add("Puerto Rico")
        cmbState.Items.Add("Rhode Island")
        cmbState.Items.Add("South Carolina")
        cmbState.Items.Add("South Dakota")
        cmbState.Items.Add("Tennessee")
        cmbState.Items.Add("Texas")
        cmbState.Items.Add("Utah")
        cmbState.Items.Add("Virginia")
        cmbState.Items.Add("Vermont")
        cmbState.Items.Add("Washington")
        cmbState.Items.Add("Wisconsin")
        cmbState.Items.Add("West Virginia")
        cmbState.Items.Add("Wyoming")
        cmbState.SelectedIndex = 0

        cmbProvince.Items.Add(" Select Province")
        cmbProvince.Items.Add("British Colombia")
        cmbProvince.Items.Add("Alberta")
        cmbProvince.Items.Add("Saskatchewan")
        cmbProvince.Items.Add("Manitoba")
        cmbProvince.Items.Add("Ontario")
        cmbProvince.Items.Add("Quebec")
        cmbProvince.Items.Add("New Brunswick")
        cmbProvince.Items.Add("Nova Scotia")
        cmbProvince.Items.Add("Prince Edward Island")
        cmbProvince.Items.Add("Newfoundlnd Labrador")
        cmbProvince.Items.Add("Yukon")
        cmbProvince.Items.Add("N-West Territories")
        cmbProvince.Items.Add("Nunavut")
        cmbProvince.SelectedIndex = 0

    End Sub

    Private Sub cmbCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCountry.SelectedIndexChanged
        ' The flag is updated before the loading check, so it follows the country even while a
        ' record is being loaded. A country missing from CountFlag, such as the placeholder, gets
        ' the blank image from labWhite.
        If CountFlag.ContainsKey(cmbCountry.Text) Then
            PicFlagHold.Image = CountFlag(cmbCountry.Text)
            FitMyPic(PicFlagHold, picFlag)
        Else
            picFlag.Image = labWhite.Image
        End If
        ' During loading the handler stops here, so it neither enables Update nor changes which
        ' inputs are visible.
        If LoadRecord Or LoadForm Then Return

        FlagUp = True
        btnUpdate.Enabled = True

        ' Visible and TabStop are switched together, so hidden inputs are also skipped by the Tab
        ' key. In each branch exactly one of the three state inputs is shown.
        If cmbCountry.Text = "Canada" Then
            cmbState.Visible = False
            cmbState.TabStop = False
            cmbProvince.Visible = True
            cmbProvince.TabStop = True
            txtStateProv.Visible = False
            txtStateProv.TabStop = False
        ElseIf cmbCountry.Text = "United States" Then
            cmbState.Visible = True
            cmbState.TabStop = True
            cmbProvince.Visible = False
            cmbProvince.TabStop = False
            txtStateProv.Visible = False
            txtStateProv.TabStop = False
        Else
            cmbState.Visible = False
            cmbState.TabStop = False
            cmbProvince.Visible = False
            cmbProvince.TabStop = False
            txtStateProv.Visible = True
            txtStateProv.TabStop = True
        End If

        SetCarrier()

    End Sub

    ''' <summary>
    ''' SettingCarrier is raised for the whole body and lowered at the end.
    ''' </summary>
    Sub SetCarrier()
        SettingCarrier = True
        ' Red means the gateway is not Twilio or Clicksend, or the parameters did not load. Green
        ' means the country is non-blank and appears in SMSserving. Grey covers every other case.
        Select Case MySMSgateway
            Case "Twilio", "Clicksend"
                If Not LoadedParametersOK Then
                    labCarrier.Image = labCarRed.Image
                    Exit Select
                End If
                ' InStr is a substring test, so a country name contained inside a longer entry of
                ' SMSserving also counts as served.
                If Trim(cmbCountry.Text) <> "" And InStr(SMSserving, cmbCountry.Text) > 0 Then
                    labCarrier.Image = labCarGreen.Image
                Else
                    labCarrier.Image = labCarGrey.Image
                End If
            Case Else
                labCarrier.Image = labCarRed.Image
        End Select

        SettingCarrier = False
    End Sub

    Private Sub SaveCountry()
        ' Only the input that matches the country is read, so values left in the hidden inputs are
        ' ignored.
        If cmbCountry.Text = "United States" Then
            txtState.Text = IIf(cmbState.Text <> " Select State", cmbState.Text, "")
        ElseIf cmbCountry.Text = "Canada" Then
            txtState.Text = IIf(cmbProvince.Text <> " Select Province", cmbProvince.Text, "")
        Else
            txtState.Text = Trim(txtStateProv.Text)
        End If
        ' The country placeholder is saved as an empty string.
        txtCountry.Text = IIf(cmbCountry.Text <> " Select Country", (cmbCountry.Text), "")

    End Sub

    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedIndexChanged
        If LoadRecord Or LoadForm Then Return
        btnUpdate.Enabled = True
    End Sub

    Private Sub cmbProvince_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProvince.SelectedIndexChanged
        If LoadRecord Or LoadForm Then Return
        btnUpdate.Enabled = True
    End Sub

    Private Sub cmbSkill_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles cmbSkill.KeyPress
        ' Every key is marked Handled, so typed characters never reach the combo's own text.
        ' Letters A to D select indexes 8, 6, 3 and 1, and "0" selects 10. A digit from 1 to 9
        ' selects its own value: "7" is code 55, and 55 - 48 = 7. Setting an index beyond the
        ' list's item count throws.
        Dim KeyAscii As Int16 = Asc(eventArgs.KeyChar)
        Select Case eventArgs.KeyChar
            Case "A", "a"
                cmbSkill.SelectedIndex = 8
            Case "B", "b"
                cmbSkill.SelectedIndex = 6
            Case "C", "c"
                cmbSkill.SelectedIndex = 3
            Case "D", "d"
                cmbSkill.SelectedIndex = 1
            Case "0"
                cmbSkill.SelectedIndex = 10
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                cmbSkill.SelectedIndex = KeyAscii - 48
            Case Else
                KeyAscii = 0
                eventArgs.Handled = True
        End Select
        KeyAscii = 0
        eventArgs.Handled = True
    End Sub

    Private Sub cmbSkillB_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles cmbSkillB.KeyPress
        ' Uses the same key-to-index mapping as cmbSkill.
        Dim KeyAscii As Int16 = Asc(eventArgs.KeyChar)
        Select Case eventArgs.KeyChar
            Case "A", "a"
                cmbSkillB.SelectedIndex = 8
            Case "B", "b"
                cmbSkillB.SelectedIndex = 6
            Case "C", "c"
                cmbSkillB.SelectedIndex = 3
            Case "D", "d"
                cmbSkillB.SelectedIndex = 1
            Case "0"
                cmbSkillB.SelectedIndex = 10
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                cmbSkillB.SelectedIndex = KeyAscii - 48
            Case Else
                KeyAscii = 0
                eventArgs.Handled = True
        End Select
        KeyAscii = 0
        eventArgs.Handled = True
    End Sub

    Private Sub cmbSkill_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSkill.SelectedIndexChanged
        ' SkipCode also suppresses this handler, on top of the two loading flags.
        If LoadRecord Or LoadForm Or SkipCode Then Return
        btnUpdate.Enabled = True
        ' The ELO is recomputed only for a new record, or for one whose label still carries
        ' NewEloChar, and only once a real skill (index above 0) is chosen. The marker is appended
        ' again, so later changes can recompute it.
        If (lblID.Text = "NEW" Or InStr(labELO.Text, NewEloChar)) And cmbSkill.SelectedIndex > 0 Then
            labELO.Text = SetInitialElo(cmbSkill.SelectedIndex) & NewEloChar
        End If

        If lblID.Text <> "NEW" Then
            ' Val reads only the leading number, so a trailing NewEloChar does not disturb the
            ' comparison. When the skill derived from the ELO disagrees with the chosen skill, the
            ' red flag and Timer2 are enabled together; Timer2 always mirrors labRedFlag.Enabled.
            If Pool.EloToSKA(Val(labELO.Text)) <> cmbSkill.SelectedIndex Then
                labRedFlag.Enabled = True
                Timer2.Enabled = labRedFlag.Enabled
            Else
                labRedFlag.Enabled = False
                Timer2.Enabled = labRedFlag.Enabled
            End If
        Else
            labRedFlag.Enabled = False
            Timer2.Enabled = labRedFlag.Enabled
        End If

    End Sub

    Private Sub cmbSkillB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSkillB.SelectedIndexChanged
        If LoadRecord Or LoadForm Or SkipCode Then Return
        btnUpdate.Enabled = True
    End Sub

    Private Sub SQLdata_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Exit Sub
    End Sub

    Private Sub cmdLate_Click(sender As Object, e As EventArgs) Handles cmdLate.Click
        ' EnteringLate is set before RegisterMe runs. The cleanup and Close run only if the flag
        ' is still True afterwards.
        EnteringLate = True
        RegisterMe()
        If EnteringLate Then
            EnteringLate = False
            SQLbase.cmdLate.Visible = False
            UnBlockDatabase()
            Close()
        End If
    End Sub

    Private Sub labHC_Click(sender As Object, e As EventArgs) Handles labHC.Click
        ' Update being enabled while picMember is hidden means there are unsaved edits, so opening
        ' the team window is refused until they are saved or reloaded.
        If btnUpdate.Enabled And Not picMember.Visible Then
            RC = MsgBox("Changes were made to the record.  Please hit ""Update"" prior to opening the team window, or click the record in the grid to reload the original record.", vbOKOnly, GameName)
            Exit Sub
        End If
        Call Member()
        lblAdd.Visible = False
    End Sub

    ''' <summary>
    ''' An empty argument clears and hides labHC. Otherwise each "." or "\" counts as a female, "-"
    ''' and "/" are skipped, and any other character, including inner spaces, counts as a male.
    ''' </summary>
    Sub RTMFT(Optional TheStreet As String = "")
        On Error GoTo L1

        If TheStreet = "" Then
            labHC.Text = ""
            labHC.Visible = False
            Exit Sub
        End If

        ' Trimming happens after the empty check, so a whitespace-only argument shows "0 FEMALE 0
        ' MALE" instead of hiding the label.
        TheStreet = Trim(TheStreet)

        Dim MC As Int16 = 0
        Dim FC As Int16 = 0

        Dim i As Int16
        For i = 1 To Len(TheStreet)
            Select Case Mid(TheStreet, i, 1)
                Case ".", "\"
                    FC += 1
                Case "-", "/"
                    Continue For
                Case Else
                    MC += 1
            End Select
        Next

        ' Singular words are used for counts of 0 or 1. For example, "..x/y" gives FC 2 and MC 2,
        ' which becomes "2 FEMALES 2 MALES".
        labHC.Text = UCase(FC & IIf(FC > 1, " Females ", " Female ") & MC & IIf(MC > 1, " Males", " Male"))
        labHC.Visible = True
        labHC.Cursor = Cursors.Hand

        Exit Sub
L1:
        ' The error is reported, and then Resume Next continues at the statement after the one
        ' that failed.
        Call ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Resume Next

    End Sub

End Class
