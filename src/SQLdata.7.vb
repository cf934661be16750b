' Runs the player-database window: Load lays out the form for the name mode, SMS gateway, window
' position and data source, and shows a wait state on Pool while the records load. After loading
' it clears that wait state, saves settings and shows the form, and may also show learning tips.
' loadme fills the country and skill lists on first use, resets field colours and rebuilds the
' grid, and Load calls it when cmbSkill is still empty. SearchData copies matching random-access
' records into Table1. CopySkillRank rewrites player.ipp through file 4, and UpLeague turns each
' record's City text into a league number. SearchData and UpLeague read file number 3 without
' opening it, so it must already be open when they run.
Imports System.ComponentModel
Imports System.Linq.Expressions
Imports System.Security.AccessControl
Imports Microsoft.VisualBasic.Logging
Imports System.IO.MemoryMappedFiles
Partial Public Class SQLdata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: layout first, then the wait state and a hidden form, then the
    ''' data-source status, then record loading, then restoring the cursors, saving settings and
    ''' showing the form, and the tips come last.
    ''' </summary>
    Private Sub SQLdata_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo error1
        ' The handler below uses this to jump back to Lock1 only once. An error 91 raised after
        ' the jump goes to ErrorNotice instead of looping.
        Dim PastLock1 As Boolean = False
        PasteInfoToolStripMenuItem.Text = "Paste Contact Info"
        ' Long-name mode shows the separate given-name box and puts labSingle at 347. Single-name
        ' mode hides it and puts labSingle at 370.
        If LongName Then
            labSingle.Top = 347
            txtGivenName.Visible = True
            lblScissor.Visible = True
            Label31.Visible = True
            Label2.Text = "Last Name"
            lblOldTopName.Text = "(First Name  Last Name)"
            lblOldTopName.Visible = False
        Else
            labSingle.Top = 370
            txtGivenName.Visible = False
            lblScissor.Visible = False
            Label31.Visible = False
            Label2.Left = 110
            Label2.Text = "Name"
            lblOldTopName.Visible = True
        End If
        ' labGrey copies labSingle's top, so it stays aligned whichever branch above set it.
        labGrey.Top = labSingle.Top
        ' With no gateway, the carrier and gateway labels are hidden. If parameters also failed to
        ' load, lblGateway is shown again reading "NA" instead of being left out.
        If MySMSgateway = "" Then
            Label25.Visible = False
            labCarrier.Visible = False
            lblGateway.Visible = False
            If LoadedParametersOK = False Then
                lblGateway.Text = "NA"
                lblGateway.Visible = True
            End If
        Else
            Label25.Visible = True
            labCarrier.Visible = True
            lblGateway.Visible = True
        End If


        ' SQLloading stays True through loading and is cleared both at the normal end and in the
        ' error handler.
        SQLloading = True
        Pool.lblWAIT.Text = "Starting Database..."
        Pool.lblWAIT.ForeColor = Color.White
        Pool.lblWAIT.Visible = True
        Pool.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        ' Lets Pool repaint the wait message before this form hides and the slow loading starts.
        Application.DoEvents()
        ' Hidden while it is being set up. Visible is set back to True at the normal end and in
        ' the error handler.
        Me.Visible = False

        labSet1.Text = "Create" & vbCrLf & "Email List"
        labSet3.Text = "Cleanup" & vbCrLf & "Records"
        Label23.Text = "UnlockRecord"
        labMCdel.Text = "Delete" & vbCrLf & "Master-Copy"
        ' Fixed pixel positions. cmdLate and cmdReplace are placed at the same point.
        picMember.Left = 330
        picMember.Top = 40
        cmdLate.Left = 654
        cmdLate.Top = 498
        cmdReplace.Left = 654
        cmdReplace.Top = 498
        PanCard.Left = 261
        PanCard.Top = 355
        panSet.Left = 126
        panSet.Top = 293


        Icon = Pool.Icon
        Text = MeText() & " / Player Database"
        If ELO_ON Then
            panElo.Visible = True
        Else
            panElo.Visible = False
        End If
        labFargoGray.Visible = FarGOenabled

        ' Beside an open tournament window the form takes frmtour's position. Otherwise it uses
        ' the saved SQLX/SQLY.
        If IsTourUp() Then
            Left = frmtour.Left
            Top = frmtour.Top
        Else
Lock1:
            PastLock1 = True
            ' An SQLX of 0 counts as no saved position, so the form is centred across and placed a
            ' third of the way down. For example, PrimeWidth 1920 and Width 1000 give 460, and
            ' PrimeHeight 1080 and Height 780 give 100.
            If SQLX = 0 Then
                SQLX = ((PrimeWidth) - Width) / 2
                SQLY = ((PrimeHeight) - Height) / 3
            End If
            ' If the form is taller than the primary area, the formula goes negative; PrimeHeight
            ' 700 and Height 800 give about -33. It is clamped to 0 so the top edge stays on
            ' screen.
            If SQLY < 0 Then
                SQLY = 0
            End If
            Location = New Point(SQLX, SQLY)
        End If
        If NewBP Then
            ToolTip1.SetToolTip(lblED5, "Show Rebate")
            lblED5.Cursor = Cursors.Hand
        End If
        lblED5.Text = Tour.Tweb & ":"
        ' LearnFlag(30) selects web-database mode, which has three cases: no user file logged, an
        ' alternate data path, or the core path, where the internet connection is checked.
        If Setting.LearnFlag(30) Then

            panWEB.Visible = True
            labDat.Visible = False
            Pool.picDial.Image = Pool.imaDatLocal.Image
            ' In the first two web cases, Master-Copy deletion is disabled and the update, new and
            ' delete controls get the same enabled look as in local mode.
            If Not UserFileLogged Then  'MDF-DATABASE
                labGetDatabase.Visible = False
                labGetDatabase.Text = ""


                lblOffSQLdate.Text = UCase("Database online Master-Copy N/A             ")
                lblOffSQLdate.ForeColor = Color.DarkRed
                lblOffSQLdate.Cursor = Cursors.Hand
                btnUpdate.BackColor = Color.FromArgb(224, 224, 224)
                btnNew.BackColor = Color.FromArgb(224, 224, 224)
                lblDel.Enabled = True 'can delete stuff now.
                lblDelete.ForeColor = Color.Black
                labMCdel.Enabled = False
                labMCdelIcon.Enabled = False
            ElseIf GamePath <> CoreGamePath Then 'MDF-DATABASE

                labGetDatabase.Text = ""
                lblOffSQLdate.Text = UCase("ALTERNATE DATA PATH IN USE / MASTER-COPY N/A")
                lblOffSQLdate.ForeColor = Color.DarkRed
                lblOffSQLdate.Cursor = Cursors.Hand
                btnUpdate.BackColor = Color.FromArgb(224, 224, 224)
                btnNew.BackColor = Color.FromArgb(224, 224, 224)
                lblDel.Enabled = True 'can delete stuff now.
                lblDelete.ForeColor = Color.Black
                labMCdel.Enabled = False
                labMCdelIcon.Enabled = False
            Else
                ' With a connection, GetUserDataStatus(False) sets the remaining status. Without
                ' one, the header reads "WEB connection N/A" and Master-Copy deletion is disabled.
                If IsConnectionAvailable() Then
                    HasConnectionToUserDatabase = True
                    GetUserDataStatus(False)
                Else 'internet connection N/A
                    HasConnectionToUserDatabase = False
                    lblOffSQLdate.ForeColor = Color.DarkRed
                    labGetDatabase.Text = ""
                    lblOffSQLdate.Text = UCase("WEB connection N/A")
                    lblOffSQLdate.Cursor = Cursors.Hand
                    labMCdel.Enabled = False
                    labMCdelIcon.Enabled = False

                    'userdata exists on local drive.
                    If SetStringVal And UserFileLogged And Not WarnDataUserOnce Then
                        ' This warning appears at most once, because WarnDataUserOnce is then set.
                        ' Only in that case are the update, new and delete controls given their
                        ' enabled look here.
                        RC = MsgBox("Internet connection N/A.  The ""WEB Database"" option in ""Settings"" is selected, but Seldato cannot confirm the status or existence of a database Master-Copy online.  " &
                                    "The ""Update"" buttons will be enabled to ensure functionality." & vbCrLf & vbCrLf &
                                    "Click ""WEB CONNECTION N/A"" at the top of your database to refresh the status when your connection is back on.", vbOKOnly, GameName)
                        WarnDataUserOnce = True
                        btnUpdate.BackColor = Color.FromArgb(224, 224, 224)
                        btnNew.BackColor = Color.FromArgb(224, 224, 224)
                        lblDel.Enabled = True 'can delete stuff now.
                        lblDelete.ForeColor = Color.Black
                    End If

                End If
            End If

        Else 'main option is local file.
            panWEB.Visible = False
            labDat.Visible = False

            Pool.picDial.Image = Pool.imaDatLocal.Image

            btnUpdate.BackColor = Color.FromArgb(224, 224, 224)
            btnNew.BackColor = Color.FromArgb(224, 224, 224)
            lblDel.Enabled = True 'can delete stuff now.
            lblDelete.ForeColor = Color.Black
            labMCdel.Enabled = False
            labMCdelIcon.Enabled = False
        End If

        ' An empty cmbSkill means loadme has not yet run, so it fills the lists and the grid.
        ' Otherwise a blank name box clears the record and reloads the full grid, and a non-blank
        ' name keeps the current view.
        If cmbSkill.Items.Count = 0 Then
            loadme(0, False)
        ElseIf Trim(TextBoxName.Text) = "" Then
            ClearRec(False)
            RefreshGrid("", False, False)
        End If
        ' Reverses the wait state set before loading and puts Pool.lblWAIT back to its default
        ' orange "Please Wait..." for later users.
        SQLloading = False
        Pool.lblWAIT.Visible = False
        Pool.lblWAIT.ForeColor = Color.FromArgb(255, 128, 0)
        Pool.lblWAIT.Text = "Please Wait..."
        Pool.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
        Application.DoEvents()

        ' Settings are reloaded, ManualReseed is set and they are saved again, so the flag is
        ' stored every time the form loads.
        GetSettings(False)
        Setting.ManualReseed = True
        SaveSettings(False)

        Visible = True
        ' Coming from LGscore, Pop19learning is cleared whatever happens. Tip 20 appears only for
        ' a Tsingle 5, scoring-system 1 team event when its flag is unset. Otherwise tip 19
        ' appears once while Pop19learning is set.
        If FromLGscore Then
            Pop19learning = False
            If Tour.Tsingle = 5 And TourRR.TScoringSystem = 1 And Tour.Tteam Then
                If Not Setting.LearnFlag(20) Then
                    '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                    '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                    '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --

                    DidYou.PrepMe(20, False, False, False)
                    '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                    '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                    '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --


                End If
            End If


        Else

            If Pop19learning Then
                Pop19learning = False
                '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --

                DidYou.PrepMe(19, False, False, False)
                '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --
                '     ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 -- ALERT0 --

            End If
        End If

        ' Tip 29 appears in long-name mode each time the form loads, until its learn flag is set.
        If LongName Then
            If Not Setting.LearnFlag(29) Then
                DidYou.PrepMe(29, False, False, False)
            End If
        End If


        Exit Sub
error1:
        If Err.Number = 91 And Not PastLock1 Then
            ' Error 91 (object variable not set) raised before Lock1, including from frmtour in
            ' the IsTourUp branch, resumes here at Lock1. The form is then placed at the saved or
            ' centred position and loading carries on. Any other error is reported and ends Load
            ' at the failing step, with the wait state cleared and the form shown.
            Resume Lock1
        End If
        ErrorNotice(Err.Number, "SQL Load")
        SQLloading = False
        Pool.lblWAIT.Visible = False
        Pool.lblWAIT.ForeColor = Color.FromArgb(255, 128, 0)
        Pool.lblWAIT.Text = "Please Wait..."
        Pool.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
        Visible = True
    End Sub
    ''' <summary>
    ''' Both lists get a header entry at index 0 and then WRating(1) to WRating(10), so an index
    ''' equals the rating number. For example, index 3 holds WRating(3), and resetting to index 0
    ''' selects the header.
    ''' </summary>
    Public Sub UpdateCMBskill()
        cmbSkill.Items.Clear()
        cmbSkill.Items.Add("  Skill A")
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
        cmbSkill.SelectedIndex = 0
        '***
        cmbSkillB.Items.Clear()
        cmbSkillB.Items.Add("  Skill B")
        cmbSkillB.Items.Add(WRating(1))
        cmbSkillB.Items.Add(WRating(2))
        cmbSkillB.Items.Add(WRating(3))
        cmbSkillB.Items.Add(WRating(4))
        cmbSkillB.Items.Add(WRating(5))
        cmbSkillB.Items.Add(WRating(6))
        cmbSkillB.Items.Add(WRating(7))
        cmbSkillB.Items.Add(WRating(8))
        cmbSkillB.Items.Add(WRating(9))
        cmbSkillB.Items.Add(WRating(10))
        cmbSkillB.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' NoLoad True only formats an empty grid; False refills it from the records. LoadForm is True
    ''' while this runs.
    ''' </summary>
    Public Sub loadme(Optional TheConn As Short = 0, Optional ByVal NoLoad As Boolean = False)
        On Error GoTo error1

        Cursor = Cursors.WaitCursor
        lblWait.Visible = True
        Dim sch As Integer
        ' This is the same first-use test as in Load. UpdateCMBskill at the end fills cmbSkill, so
        ' this block runs only once.
        If cmbSkill.Items.Count = 0 Then
            LoadCountry()
            cmbProvince.SelectedIndex = 0
            cmbState.SelectedIndex = 0
            ' The country is matched exactly against the trimmed MyHall.Hcountry. If nothing
            ' matches, the selection stays, and the last branch forces index 0 when it is -1.
            For sch = 0 To cmbCountry.Items.Count - 1
                If cmbCountry.Items.Item(sch).ToString = Trim(MyHall.Hcountry) Then
                    cmbCountry.SelectedIndex = sch
                    Exit For
                End If
            Next
            ' Canada uses the province list, United States the state list, and any other country
            ' the free-text box. Only the visible control keeps TabStop, so tabbing skips the
            ' hidden ones.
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
                If cmbCountry.SelectedIndex = -1 Then cmbCountry.SelectedIndex = 0
                cmbState.Visible = False
                cmbState.TabStop = False
                cmbProvince.Visible = False
                cmbProvince.TabStop = False
                txtStateProv.Visible = True
                txtStateProv.TabStop = True
            End If

            UpdateCMBskill()
        End If

        LoadForm = True
        UniString = ""
        ClearRec(False)
        ' The columns are removed before the rebuild, so GridViewFormat or RefreshGrid starts from
        ' an empty column set.
        SDGV.Columns.Clear()
        DisableView()
        Application.DoEvents()

        Label5.ForeColor = Color.Red
        ' The default sort is column 1, descending. Label5 is set red and then navy straight away,
        ' so navy is what remains.
        SOColumn = 1
        SOdirection = ListSortDirection.Descending
        Label5.ForeColor = Color.Navy
        chkTeam.Visible = True
        radMix.Visible = True
        txtStreet.BackColor = Color.White
        txtStreet.ForeColor = Color.FromArgb(0, 0, 64)
        txtCity.BackColor = Color.White
        txtCity.ForeColor = Color.FromArgb(0, 0, 64)
        txtPostal.BackColor = Color.White
        txtPostal.ForeColor = Color.FromArgb(0, 0, 64)
        txtWorkN.BackColor = Color.White
        txtWorkN.ForeColor = Color.FromArgb(0, 0, 64)
        txtGRating.BackColor = Color.White
        txtGRating.ForeColor = Color.FromArgb(0, 0, 64)
        txtNewRating.BackColor = Color.White
        txtNewRating.ForeColor = Color.FromArgb(0, 0, 64)
        txtWorkExtN.BackColor = Color.White
        txtWorkExtN.ForeColor = Color.FromArgb(0, 0, 64)
        txtHomeN.BackColor = Color.White
        txtHomeN.ForeColor = Color.FromArgb(0, 0, 64)
        txtEmail.BackColor = Color.White
        txtEmail.ForeColor = Color.FromArgb(0, 0, 64)
        txtGroup.BackColor = Color.White
        txtGroup.ForeColor = Color.FromArgb(0, 0, 64)
        txtFargoID.BackColor = Color.White
        txtFargoID.ForeColor = Color.FromArgb(0, 0, 64)
        txtAddInfo.BackColor = Color.White
        txtAddInfo.ForeColor = Color.FromArgb(0, 0, 64)


        OpenFile3()

        If NoLoad Then
            GridViewFormat()
        Else
            RefreshGrid("", False, False)
        End If

        'setting misc. stuff to inital loaod pagew.
        picLine.Visible = UserFileLogged

        Cursor = Cursors.Default
        lblWait.Visible = False
        LoadForm = False
        Exit Sub
error1:
        ' Resume Next goes on with the statement after the failing one. A single failure does not
        ' stop the rest of the reset, and the cursor and lblWait are still restored at the end.
        ErrorNotice(Err.Number, "SQL Loadme")
        Resume Next
    End Sub
    ''' <summary>
    ''' A name or alias fragment is required. Each record of file 3 is scanned from the first, and
    ''' matches are listed in Table1 with their record number as Id.
    ''' </summary>
    Public Sub SearchData()
        Cursor = Cursors.WaitCursor
        Dim Found As Boolean = False
        Dim dex As String
        Dim Res As Integer

        dex = TextBoxName.Text.Trim()
        If dex.Length = 0 Then
            Cursor = Cursors.Default
            MessageBox.Show("Partial player's Name or Alias is required.", Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            TextBoxName.Focus()
            ColorGrid()
            Exit Sub
        End If

        ' Table1 is cleared, so each search replaces the previous results rather than adding to
        ' them.
        Table1.Clear()

        ' Rewinds to record 1. FileGet without a record number then reads in sequence, and Loc(3)
        ' gives the number of the record just read.
        Seek(3, 1)
        Res = 0
        Try
            Do Until EOF(3)
                FileGet(3, PlayMan)
                ' Only records whose Used is False are listed. CopySkillRank and UpLeague use the
                ' same test.
                If PlayMan.Used = False Then

                    ' And binds tighter than OrElse, so a record matches if it is a team and the
                    ' text is "MY TEAMS", or if its name or alias contains the text. InStr returns
                    ' the match position, and any nonzero value counts as a match. Case is ignored
                    ' because both sides are upper-cased; for example, "smi" finds a name
                    ' containing "SMITH". IIf evaluates both arguments, so RTFName runs even in
                    ' alias mode.
                    If Trim(UCase(TextBoxName.Text)) = "MY TEAMS" And PlayMan.IsAteam OrElse InStr(Trim(UCase(IIf(radName.Checked, RTFName(2, False), PlayMan.NickName))),
                                Trim(UCase(TextBoxName.Text))) Then
                        Found = True
                        r = Table1.NewRow
                        r("Id") = Loc(3)
                        ' Teams show FullName and a blank street. Players show RTFName(2, False)
                        ' and their street.
                        r("Name") = IIf(PlayMan.IsAteam, Trim(PlayMan.FullName), RTFName(2, False))
                        r("NickName") = Trim(PlayMan.NickName)
                        r("Street") = IIf(PlayMan.IsAteam, "", Trim(PlayMan.Street))
                        r("City") = Trim(PlayMan.City)
                        r("State") = Trim(PlayMan.State)
                        r("League") = RTleagueC(PlayMan.spareLong) 'recycled
                        ' A mixed team shows its Mixed value in both the male and female columns.
                        If PlayMan.IsAteam And PlayMan.Mixed Then
                            r("male") = Trim(PlayMan.Mixed)
                            r("female") = Trim(PlayMan.Mixed)
                        Else
                            r("male") = Trim(PlayMan.Male)
                            r("female") = Trim(PlayMan.Female)
                        End If
                        Table1.Rows.Add(r)
                        Res = Res + 1
                    End If
                End If
            Loop
        Catch ex As Exception
        End Try

        ' With no match, the count shows 0 and the name box is selected for retyping. The message
        ' box appears only when SearchFromMenu is 0.
        If Found = False Then
            Cursor = Cursors.Default
            lblCount.Text = "0 Record(s)"
            If SearchFromMenu = 0 Then
                If UCase(dex) = "MY TEAMS" Then
                    RC = MsgBox("No Teams were found, verify your search criteria and try again.", vbOKOnly, GameName)
                Else
                    RC = MsgBox(IIf(radAlias.Checked, "Alias ", "Player ") & dex & " was not found, verify your search criteria and try again.", vbOKOnly, GameName)
                End If
            End If
            TextBoxName.Focus()
            TextBoxName.SelectAll()
        Else
            lblCount.Text = Res & " Record(s)"
            SDGV.Focus()
        End If

        ' After any search no grid row is selected, and lblIDgrid is reset to "-1".
        SDGV.ClearSelection()
        lblIDgrid.Text = "-1"

        Cursor = Cursors.Default
        ColorGrid()

    End Sub

    ''' <summary>
    ''' Refuses to run during an open tournament, with unsaved edits, or with a pending new entry,
    ''' and needs two confirmations. It then copies Handicap into LastHandiFactor in every used
    ''' record of player.ipp, which the messages call copying Skill-Level to Rank.
    ''' </summary>
    Private Sub CopySkillRank()
        Dim cycles As Short
        On Error GoTo error1


        ' The header label's text decides whether a tournament is open. Only these two texts allow
        ' the copy.
        If Not lblSQLhead.Text = "No Open Tournament" And Not lblSQLhead.Text = "Tournament Simulation" Then
            RC = MsgBox("Please close any open tournament prior to performing this action.", vbOKOnly, GameName)
            Exit Sub
        End If


        ' An enabled update button whose text is not "Insert" means the shown record has unsaved
        ' changes.
        If btnUpdate.Enabled And btnUpdate.Text <> "Insert" Then
            RC = MsgBox("Changes were made to this record.  Please hit update, or click the record in the grid to reload original record.", vbOKOnly, GameName)
            Exit Sub
        End If
        If btnNew.Text = "Cancel" Then
            RC = MsgBox("Please complete this new entry first or hit 'Cancel'.", vbOKOnly, GameName)
            Exit Sub
        End If
        RC = MsgBox("This action will copy/duplicate the ""Skill-Level"" of ALL database records to the ""Rank"" value.  All Ranking will be overwritten.  Continue?", vbYesNo, GameName)
        If RC = vbNo Then Exit Sub


        RC = MsgBox("Please confirm over-writting of all current ""Rank"" value with ""Skill-Level"".", vbOKCancel, GameName)
        If RC = vbCancel Then Exit Sub


        cycles = 0
        ' File 4 is closed first, so opening it works even if it was left open. Its record length
        ' comes from Len(PlayM).
        FileClose(4)
        FileOpen(4, GamePath & DataPath & "player.ipp",
            OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(PlayM))
        Seek(4, 1)
        ' cycles is the record number, so each FilePut overwrites the record just read, in place.
        ' The loop ends when EOF is reached after the last record.
        Do Until EOF(4)
            cycles = cycles + 1
            FileGet(4, PlayM, cycles)
            If PlayM.Used = False Then
                PlayM.LastHandiFactor = PlayM.Handicap
                FilePut(4, PlayM, cycles)
            End If
        Loop
        FileClose(4)

        ' A saved record on screen is reloaded with GetIt(0) so its fields show the new values.
        ' cmdRegister is disabled during the reload.
        If lblID.Text <> "NEW" And Val(lblID.Text) > 0 Then
            Cursor = Cursors.WaitCursor
            cmdRegister.Enabled = False
            GetIt(0)
            cmdRegister.Enabled = True
            Cursor = Cursors.Default
        End If


        RC = MsgBox("Copy completed.", vbOKOnly, GameName)
        Exit Sub

error1:
        ' Resume Next reports the error and carries on, so the copy loop and the "Copy completed."
        ' message can still run after an error.
        ErrorNotice(Err.Number, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Resume Next
    End Sub

    ''' <summary>
    ''' Each used record of file 3 gets a league number in spareLong, worked out from City, and
    ''' SearchData shows it through RTleagueC. A blank City gives 0. Text under 4 characters is
    ''' passed whole and unchanged, and longer text passes its first three characters upper-cased,
    ''' so "Tuesday" becomes "TUE".
    ''' </summary>
    Private Sub UpLeague()
        Dim sch As Short
        sch = 0
        Seek(3, 1)
        Do Until EOF(3)
            sch = sch + 1
            FileGet(3, PlayMan, sch)
            If PlayMan.Used = False Then
                If Trim(PlayMan.City) = "" Then
                    PlayMan.spareLong = 0
                Else
                    If Len(Trim(PlayMan.City)) < 4 Then
                        PlayMan.spareLong = RTleagueNum((Trim(PlayMan.City)))
                    Else
                        PlayMan.spareLong = (RTleagueNum(UCase(Mid(Trim(PlayMan.City), 1, 3))))
                    End If
                End If
                ' City is then overwritten with 25 spaces, so only the league number remains, and
                ' SearchData's trimmed City column shows blank.
                PlayMan.City = StrDup(25, " ")
                FilePut(3, PlayMan, sch)
            End If
        Loop
    End Sub
End Class
