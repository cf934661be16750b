' Runs the payout-table editor and the auction registration for a tournament's competitors.
' Command5 switches editing on and off, using lstPLR.Enabled as the flag. While editing is on, the
' print buttons and Register refuse to run, and the three table buttons copy values between
' TempTable and the hall or built-in defaults. Register reads the wager fields for competitor
' CatYou. It then either returns that competitor to auction or records the sale in Tour. The
' methods share RC, SaveWarn, CurSelect and TempTable.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmCalcutta
    Inherits System.Windows.Forms.Form

    Public WithEvents lblTour As System.Windows.Forms.Label
    Public WithEvents butStart As System.Windows.Forms.Button
    Public WithEvents LabREADME As System.Windows.Forms.Label
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox


    ''' <summary>
    ''' A disabled lstPLR means payout editing is still open, so printing is refused. Focus goes to
    ''' picGuard and messages are pumped first, so the field being edited can finish its own leave
    ''' events before the message box appears.
    ''' </summary>
    Private Sub cmdCalcList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcList.Click
        On Error GoTo Errhandler
        If Not lstPLR.Enabled Then
            picGuard.Focus()
            Application.DoEvents()
            Application.DoEvents()
            RC = MsgBox("Please complete your payout editing before going any further.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        picGuard.Focus()
        Application.DoEvents()


        ' An unsaved wager is registered before printing. LetGo is True, so a tournament that has
        ' already started does not block this. A failed registration cancels the print.
        If SaveWarn Then
            If Not Register(True) Then Exit Sub
        End If
        'Register if needed


        If CalcSave(False) Then frmPrint.SetItems(10)
        Exit Sub

Errhandler:
        Call ErrorNotice(Err.Number, "cmdCalcList_Click")
        Resume Next

    End Sub

    Private Sub cmdCalcutta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcutta.Click
        On Error GoTo Errhandler
        If Not lstPLR.Enabled Then
            picGuard.Focus()
            Application.DoEvents()
            Application.DoEvents()
            RC = MsgBox("Please complete your payout editing before going any further.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If
        picGuard.Focus()
        Application.DoEvents()


        If SaveWarn Then
            If Not Register(True) Then Exit Sub
        End If
        'Register if needed

        If CalcSave(False) Then frmPrint.SetItems(11)
        Exit Sub

Errhandler:
        Call ErrorNotice(Err.Number, "cmdCalcutta_Click")
        Resume Next


    End Sub

    ''' <summary>
    ''' Copies the working table into the hall default for the current tournament type, then saves
    ''' the hall.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        On Error GoTo Errhandler
        If Not ValidateCalc() Then
            RC = MsgBox("Cannot save an unbalanced table as New Hall default.", MsgBoxStyle.OkOnly, GameName)

            Exit Sub
        End If
        ' RC 7 is the No result of a Yes/No box. Any other answer goes on to overwrite the
        ' default.
        RC = MsgBox("Set new Hall default " & MyAuction & " table as per current table?", MsgBoxStyle.YesNo, GameName)
        If RC = 7 Then Exit Sub

        For I As Short = 1 To Mrow
            For J As Short = 1 To mCol
                ' A Tsingle of 1 or 4, or AlwaysSingle, selects the single table (S). Every other
                ' case selects the double table (D). The same test appears in the two load
                ' buttons, so all three buttons use the same table.
                If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle Then
                    MyHall.HCalcTableS(I, J) = TempTable(I, J)
                Else
                    MyHall.HCalcTableD(I, J) = TempTable(I, J)
                End If
            Next J
        Next I
        Call SaveHall()
        Exit Sub

Errhandler:
        Call ErrorNotice(Err.Number, "Command1_Click")
        Resume Next


    End Sub

    ''' <summary>
    ''' Replaces the working table with the built-in FennerenCalc default and redraws it.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        On Error GoTo Errhandler
        RC = MsgBox("Load " & Trim(Tour.Tname) & " tournament table as per " & GameName & " " & MyAuction & " default?", MsgBoxStyle.YesNo, GameName)
        If RC = 7 Then Exit Sub
        ' The whole array is zeroed, including index 0 and any cells outside Mrow by mCol, so no
        ' stale values survive the copy.
        Array.Clear(TempTable, 0, TempTable.Length)
        For I As Short = 1 To Mrow
            For J As Short = 1 To mCol
                If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle Then
                    TempTable(I, J) = FennerenCalcS(I, J)
                Else
                    TempTable(I, J) = FennerenCalcD(I, J)
                End If
            Next J
        Next I

        ' The grid is reloaded from TempTable, then CheckPer recomputes the column check for
        ' CurCol.
        LoadTable()
        CheckPer(CurCol, False)
        Exit Sub

Errhandler:
        Call ErrorNotice(Err.Number, "Command2_Click")
        Resume Next


    End Sub

    ''' <summary>
    ''' Same as Command2, but the source is the hall default saved by Command1.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        On Error GoTo Errhandler
        RC = MsgBox("Load " & Trim(Tour.Tname) & " tournament table as per Hall " & MyAuction & " default?", MsgBoxStyle.YesNo, GameName)
        If RC = 7 Then Exit Sub
        Array.Clear(TempTable, 0, TempTable.Length)
        For I As Short = 1 To Mrow
            For J As Short = 1 To mCol
                If Tour.Tsingle = 1 Or Tour.Tsingle = 4 Or AlwaysSingle Then
                    TempTable(I, J) = MyHall.HCalcTableS(I, J)
                Else
                    TempTable(I, J) = MyHall.HCalcTableD(I, J)
                End If
            Next J
        Next I

        LoadTable()
        CheckPer(CurCol, False)
        Exit Sub

Errhandler:
        Call ErrorNotice(Err.Number, "Command3_Click")
        Resume Next


    End Sub

    ''' <summary>
    ''' Returns False on an early exit because the function result starts out False. The table
    ''' counts as unbalanced when PY(1,1) shows "Error &gt;" or when any of PY(8,2) to PY(8,8) is
    ''' painted red. The errors that follow are logged, and the function then runs on to return
    ''' True.
    ''' </summary>
    Private Function ValidateCalc() As Boolean
        On Error GoTo Errhandler

        If PY(1, 1).Text = "Error >" Then Exit Function
        For I As Short = 2 To 8
            If PY(8, I).BackColor = Color.Red Then Exit Function
        Next I

        Return True

Errhandler:
        Call ErrorNotice(Err.Number, "ValidateCalc")
        Resume Next

    End Function
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        On Error GoTo Errhandler

        ' Command1 is visible only in edit mode, so its state tells whether this click opens or
        ' closes editing.
        If Command1.Visible = False Then
            If Tour.Tstatus > 0 Then
                RC = MsgBox("Tournament started, no " & MyAuction & " modification allowed.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' A pending wager can be saved first. If that registration fails, the list selection
            ' is set back to CurSelect while SkipCode is raised, and editing does not open.
            If SaveWarn Then
                RC = MsgBox("Save change to " & Trim(lblWager(1).Text) & "'s wager info?", MsgBoxStyle.YesNo, GameName)
                If RC = 6 Then
                    If Not Register() Then
                        SkipCode = True
                        lstPLR.SelectedIndex = CurSelect
                        SkipCode = False
                        Exit Sub
                    End If
                End If
            End If
            ' The warning is shown once at most, on the first competitor found with a registered
            ' amount.
            For I As Short = 1 To CountReg
                If Tour.TCalcAmount(I) > 0 Then
                    RC = MsgBox("There are wagers already registered.  Ensure that all are advised of any modification to the payout table.", MsgBoxStyle.OkOnly, GameName)
                    Exit For
                End If
            Next I

            ' Disabling the list is the edit-mode flag that the other handlers check.
            lstPLR.Enabled = False

            Command5.Text = "Done"
            ' &HFF& is pure red in OLE (BGR) colour order.
            Frame1.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF&)
            Frame1.Text = "EDITING " & MyAuction & " payout table"
            Command1.Visible = True
            Command2.Visible = True
            Command3.Visible = True
            Command7.Visible = True
        Else

            ' Editing stays open unless CalcSave(True) succeeds.
            If Not CalcSave(True) Then Exit Sub
            ShowPrize()
            lstPLR.Enabled = True
            Command5.Text = "Edit"
            Frame1.Text = Trim(Tour.Tname) & " / " & MyAuction & " payout table"
            Frame1.ForeColor = Color.DarkBlue
            Command1.Visible = False
            Command2.Visible = False
            Command3.Visible = False
            Command7.Visible = False

        End If
        Exit Sub

Errhandler:
        Call ErrorNotice(Err.Number, "Command5_Click")
        Resume Next

    End Sub

    ''' <summary>
    ''' Moves focus off the button so no edit field keeps focus after the click.
    ''' </summary>
    Private Sub Command5_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command5.MouseUp
        picGuard.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' ClearAuction runs first, then Register with LetGo so the clearing is also allowed after the
    ''' tournament has started.
    ''' </summary>
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        Call ClearAuction()
        Call Register(True)
    End Sub

    ''' <summary>
    ''' Returns True only when a wager is returned to auction or recorded. Each rejection exits with
    ''' the initial False. The checks run in a fixed order: started tournament, open editing, no
    ''' selection, then the state of the name and amount fields.
    ''' </summary>
    Private Function Register(Optional ByRef LetGo As Boolean = False) As Boolean

        On Error GoTo Errhandler

        Register = False

        If Tour.Tstatus > 0 And Not LetGo Then
            RC = MsgBox("Tournament started, no " & MyAuction & " modification allowed.", MsgBoxStyle.OkOnly)
            Exit Function
        End If

        If Not lstPLR.Enabled Then
            picGuard.Focus()
            Application.DoEvents()
            RC = MsgBox("Please complete your payout editing before going any further.", MsgBoxStyle.OkOnly, GameName)
            Exit Function
        End If


        If CurSelect = -1 Then
            picGuard.Focus()
            Application.DoEvents()
            If lstPLR.Items.Count = 0 Then
                RC = MsgBox("You must first register some players using the tournament setup.", MsgBoxStyle.OkOnly)
            Else
                RC = MsgBox("You must first select a competitor from the above listing and complete the wager information (Name and amount at the minimum).", MsgBoxStyle.OkOnly)
            End If
            Exit Function
        End If

        Dim CalcWager As Double = Pool.FixC(txtWager(4).Text)
        ' Example: the amount is 0 and the name is blank, but TCalcAmount(CatYou) is 50. The user
        ' is asked whether to put the competitor back up for auction.
        If CalcWager <= 0 And Trim(txtWager(0).Text) = "" And Tour.TCalcAmount(CatYou) > 0 Then
            RC = MsgBox(Trim(Tour.TPlayName(CatYou)) & " was already auctioned to " & Trim(Tour.TCalcOwner(CatYou)) & " for the amount of " & Format(Tour.TCalcAmount(CatYou), "####0.00") & ". Would you like to return " & Trim(Tour.TPlayName(CatYou)) & " back up for auction?.", MsgBoxStyle.YesNo, GameName)
            ' Answering No restores the recorded owner and amount in the fields and leaves Tour
            ' unchanged.
            If RC = 7 Then
                txtWager(4).Text = Format(Tour.TCalcAmount(CatYou), "####0.00")
                txtWager(0).Text = Trim(Tour.TCalcOwner(CatYou))
                UpPrize()
                Exit Function
            End If
            ' The owner is reset to 25 spaces, the blank value used for an unsold competitor, and
            ' the free flag is cleared along with the amount.
            Tour.TCalcOwner(CatYou) = Space(25)
            Tour.TCalcAmount(CatYou) = 0
            Tour.TfreeBoolean(CatYou) = False
            optPaid(0).Checked = True
            For I As Short = 1 To 3
                txtWager(I).Text = ""
            Next I
            txtWager(5).Text = ""
            txtWager(6).Text = ""

            lblAlias.Text = "Auction: " & Trim(Tour.TPlayName(CatYou))
            ' The auction button is offered again only before the tournament starts.
            butAuction.Visible = Tour.Tstatus = 0

            SaveWarn = False

            ShowPrize()
            UpPrize()
            Register = True
            Exit Function
        End If

        ' An empty form for a competitor with no recorded wager simply resets the fields. The
        ' reminder is shown only while the tournament has not started.
        If Pool.FixC(txtWager(4).Text) <= 0 And Trim(txtWager(0).Text) = "" Then
            If Tour.Tstatus = 0 Then
                RC = MsgBox("You must supply the Wager's NAME and AMOUNT waged at the minimum to register an auction.  Competitor remains to be auctioned.", MsgBoxStyle.OkOnly, GameName)
            End If
            Tour.TCalcOwner(CatYou) = Space(25)
            Tour.TCalcAmount(CatYou) = 0
            optPaid(0).Checked = True
            SaveWarn = False
            For I As Short = 1 To 3
                txtWager(I).Text = ""
            Next I
            txtWager(5).Text = ""
            txtWager(6).Text = ""
            lblAlias.Text = "Auction: " & Trim(Tour.TPlayName(CatYou))
            butAuction.Visible = Tour.Tstatus = 0

            ShowPrize()
            UpPrize()
            Register = True
            Exit Function
        End If


        ' An amount without a name is rejected. Focus goes to the name, and SendKeys selects its
        ' text so the next keystroke replaces it.
        If Pool.FixC(txtWager(4).Text) > 0 And Trim(txtWager(0).Text) = "" Then
            RC = MsgBox("You must supply the wager's NAME to register the auction, or remove the wager's amount to return a competitor back up for auction.", MsgBoxStyle.OkOnly, GameName)
            txtWager(0).Focus()
            SendKeys.Send("{home}+{end}")
            Exit Function
        End If
        ' The reverse case, a name with a zero amount, is rejected the same way, with focus on the
        ' amount field.
        If Pool.FixC(txtWager(4).Text) = 0 And Trim(txtWager(0).Text) <> "" Then
            RC = MsgBox("You must supply the wager's AMOUNT to register the auction, or remove the wager's name to return a competitor back up for auction.", MsgBoxStyle.OkOnly, GameName)
            txtWager(4).Focus()
            SendKeys.Send("{home}+{end}")
            Exit Function
        End If

        ' If the bid timer is still running and the label does not yet read SOLD, the auction
        ' button is hidden and the buzzer plays.
        If Mid(lblAlias.Text, 1, 4) <> "SOLD" And Timer2.Enabled Then
            butAuction.Visible = False
            butAuction.Text = "Start"
            PlaySound("bz1.wav", False)
        End If

        ' StartBid(False) is called on every sale path, whether or not the timer was running.
        StartBid(False)

        Application.DoEvents()
        butAuction.Visible = False
        butAuction.Text = "Start"
        lblAlias.Text = "SOLD: " & Trim(Tour.TPlayName(CatYou))

        UpPrize()

        ' Names are re-capitalised only when LastRec is above 0 and the name is longer than 4
        ' characters. A short entry such as "JB" is kept as typed.
        If LastRec > 0 Then
            If Len(Trim(txtWager(0).Text)) > 4 Then txtWager(0).Text = CCapIt(LCase(Trim(txtWager(0).Text)))
        End If

        Register = True
        Exit Function

' After logging, Resume Next continues at the statement after the one that failed, so the function
' can still reach Register = True.
Errhandler:
        Call ErrorNotice(Err.Number, "Register")
        Resume Next

    End Function

End Class
