' Partial form code that readies the record editor for display. EnableView switches the entry
' controls on, and CapIt normalizes the capitalization of typed names. LoadCountState makes the
' country and state pickers agree with the txtCountry and txtState text boxes. It picks matching
' combo entries, shows either the state combo, the province combo or the free-text field, and
' finishes by calling SetCarrier. CapIt returns a new string and touches no control.
Imports VB = Microsoft.VisualBasic


Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown in place of cmbState when the selected country is Canada; its entry is matched against
    ''' txtState.
    ''' </summary>
    Public WithEvents cmbProvince As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Visible only for United States; LoadCountState selects the item equal to the trimmed
    ''' txtState, falling back to index 0.
    ''' </summary>
    Public WithEvents cmbState As System.Windows.Forms.ComboBox


    ''' <summary>
    ''' Enables the display and entry controls and paints the two rating fields DarkSeaGreen;
    ''' passing All as True also enables the two skill combos and shows labGrey, which are otherwise
    ''' left as they were.
    ''' </summary>
    Private Sub EnableView(Optional ByVal All As Boolean = False)

        lblID.Enabled = True
        picFlag.Visible = True
        cmbCountry.Enabled = True
        cmbProvince.Enabled = True
        cmbState.Enabled = True
        txtStateProv.Enabled = True
        txtGivenName.Enabled = True
        txtName.Enabled = True
        txtNickName.Enabled = True
        txtStreet.Enabled = True
        txtCity.Enabled = True
        txtState.Enabled = True
        txtPostal.Enabled = True
        txtWorkN.Enabled = True

        txtGRating.Enabled = True
        labELO.Enabled = True
        txtNewRating.Enabled = True
        txtWorkExtN.Enabled = True
        txtHomeN.Enabled = True
        If All Then
            cmbSkill.Enabled = True
            cmbSkillB.Enabled = True
            labGrey.Visible = True
        End If

        txtEmail.Enabled = True
        labCarrier.Enabled = True
        labRating.Enabled = True
        labReport1.Enabled = True
        lblAliasH.Enabled = True
        lblVH.Enabled = True
        picEmail.Enabled = True

        txtGroup.Enabled = True
        txtFargoID.Enabled = True
        txtAddInfo.Enabled = True
        radMale.Enabled = True
        radFemale.Enabled = True
        chkTeam.Enabled = False
        chkTemp.Enabled = True
        chkEmail.Enabled = True
        chkUnder.Enabled = True
        btnCrop.Enabled = True
        btnGetPic.Enabled = True

        Label2.Enabled = True
        Label3.Enabled = True
        Label4.Enabled = True
        Label5.Enabled = True
        Label6.Enabled = True
        Label7.Enabled = True
        Label8.Enabled = True
        Label20.Enabled = True

        Label9.Enabled = True
        Label10.Enabled = True
        Label11.Enabled = True
        Label27.Enabled = True
        Label28.Enabled = True
        Label31.Enabled = True

        labEloGames.Enabled = True
        labELO.Enabled = True
        Label25.Enabled = True
        Label21.Enabled = True
        Label12.Enabled = True
        Label13.Enabled = True
        Label26.Enabled = True
        txtGRating.BackColor = Drawing.Color.DarkSeaGreen
        labELO.BackColor = Drawing.Color.DarkSeaGreen
        Label20.Enabled = True
        Label18.Enabled = True
        radMale.TabStop = True
        radFemale.TabStop = True
        radMix.TabStop = True
        chkTeam.TabStop = True

    End Sub


    ''' <summary>
    ''' Returns the trimmed name with the first letter of each space- or hyphen-separated word in
    ''' upper case, keeping at most two capitals per word. For example, mcDONald gives McDonald: m
    ''' is raised, D is the second capital, and O and N come after the limit.
    ''' </summary>
    Public Function CapIt(ByVal CapMe As String) As String

        Dim CapNow As String = ""     'ret value, mather CapMe
        Dim AllCaps As Boolean = True
        Dim LowItNow As Boolean = True
        Dim TwoCaps As Short = 0
        Dim Bottom As Short
        Dim walker As Short
        Dim Temper As Short

        CapMe = Trim(CapMe)
        If CapMe = "" Then
            CapNow = ""
        Else
            On Error GoTo BadCap
            Bottom = Len(CapMe)

            'TEST CapMe FOR ALL CAPS
            For walker = 1 To Bottom
                ' Codes 65 to 90 are A to Z; any other character except space or hyphen, such as a
                ' digit or lower-case letter, clears AllCaps.
                If Mid(CapMe, walker, 1) = " " Or Mid(CapMe, walker, 1) = "-" Then
                Else
                    Temper = Asc(Mid(CapMe, walker, 1))
                    If Temper >= 65 And Temper <= 90 Then
                    Else : AllCaps = False
                    End If
                End If
            Next walker

            'FORCE ALL CAPS TO LOWER CASE, THEN CAP FIRST LETTER
            If AllCaps Then
                ' A name typed all in capitals, such as JOHN SMITH, is lowered first so the loop
                ' yields John Smith instead of keeping two capitals per word.
                CapMe = LCase(Trim(CapMe))
            End If

            Bottom = Len(CapMe)
            For walker = 1 To Bottom

                Temper = Asc(Mid(CapMe, walker, 1))

                If LowItNow Then                                        'FIRST LETTER ALWAYS UPPER
                    LowItNow = False
                    ' TwoCaps counts capitals kept in the current word; the forced first letter
                    ' counts as one, so only one inner capital survives.
                    TwoCaps += 1
                    CapNow = CapNow & UCase(Mid(CapMe, walker, 1))
                ElseIf Temper >= 65 And Temper <= 90 Then               'THEN ANY OTHER MATCH TO A REAL CAP
                    If TwoCaps < 2 Then                                 '   MAK SURE TOO MANY CAPS A ROW NOT COUNTED
                        CapNow = CapNow & UCase(Mid(CapMe, walker, 1))  '   SLIPPED PAST BAD INPUT
                        TwoCaps += 1
                    Else
                        CapNow = CapNow & LCase(Mid(CapMe, walker, 1))
                    End If
                ElseIf Mid(CapMe, walker, 1) = " " Or Mid(CapMe, walker, 1) = "-" Then  'CHECK FOR SPACE OR HYPHEN
                    CapNow = CapNow & Mid(CapMe, walker, 1)
                    ' A separator starts a new word: the next character is forced upper and the
                    ' count resets.
                    LowItNow = True
                    TwoCaps = 0
                Else
                    CapNow = CapNow & LCase(Mid(CapMe, walker, 1))      'GOOD LETTERS FAIL LOTS OF TESTS
                End If
            Next walker
        End If
        ' Return sits before the BadCap label so a normal run never enters the handler.
        Return CapNow
BadCap: ErrorNotice(Err.Number, "CapIt")
        ' After ErrorNotice reports the error number, execution resumes at the statement after the
        ' failing one, so the loop carries on with the partly built CapNow.
        Resume Next
    End Function

    Private Sub LoadCountState()
        'FILLS COUNTRY AND STATE COMBO BOXES WITH NEW INFO
        'ALL VALUES ARE COMPARED TO EXISTING TEXT BOXES.

        If Trim(txtCountry.Text) = "United States" Then
            ' The two common countries use stored indexes instead of a search.
            cmbCountry.SelectedIndex = USAindex
        ElseIf Trim(txtCountry.Text) = "Canada" Then
            cmbCountry.SelectedIndex = CNDindex
        Else
            ' Each non-matching item resets the selection to 0 before the next test, so a country
            ' absent from the list ends on index 0; a match exits at once.
            For walker As Integer = 0 To cmbCountry.Items.Count - 1
                If cmbCountry.Items(walker) = Trim(txtCountry.Text) Then
                    cmbCountry.SelectedIndex = walker
                    Exit For
                Else : cmbCountry.SelectedIndex = 0
                End If
            Next walker
        End If

        ' Branches on the combo text rather than txtCountry, so an unmatched country that fell
        ' back to index 0 is handled as whatever item 0 is.
        If cmbCountry.Text = "United States" Then
            cmbState.Visible = True
            cmbState.TabStop = True
            cmbProvince.Visible = False
            cmbProvince.TabStop = False
            txtStateProv.Text = ""
            ' The free-text field is emptied and dropped from the tab order because the state
            ' comes from the combo here.
            txtStateProv.TabStop = False
            For walker As Integer = 0 To cmbState.Items.Count - 1
                If cmbState.Items(walker) = Trim(txtState.Text) Then
                    cmbState.SelectedIndex = walker
                    Exit For
                Else : cmbState.SelectedIndex = 0
                End If
            Next walker

        ElseIf cmbCountry.Text = "Canada" Then
            cmbProvince.Visible = True
            cmbProvince.TabStop = True
            cmbState.Visible = False
            cmbState.TabStop = False
            txtStateProv.Text = ""
            txtStateProv.TabStop = False
            For walker As Integer = 0 To cmbProvince.Items.Count - 1
                ' Provinces are matched against txtState too; that one text box holds both.
                If cmbProvince.Items(walker) = Trim(txtState.Text) Then
                    cmbProvince.SelectedIndex = walker
                    Exit For
                Else : cmbProvince.SelectedIndex = 0
                End If
            Next walker

        Else
            ' Other countries keep their region as free text copied from txtState, with both
            ' combos hidden.
            txtStateProv.Text = Trim(txtState.Text)
            cmbState.Visible = False
            cmbState.TabStop = False
            cmbProvince.Visible = False
            cmbProvince.TabStop = False
            txtStateProv.Visible = True
            txtStateProv.TabStop = True
        End If

        ' Called only after the country and region controls are settled.
        SetCarrier()
    End Sub


End Class
