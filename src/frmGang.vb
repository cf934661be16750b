''' <summary>
''' A floating, always-on-top card window for one dispatched pairing of two players, which the
''' operator can drag, print or preview, use to text either player, or close. CardDat holds the
''' pairing's data, and PrintSheet stages it in the shared CardData before printing. The close box
''' and cmdCloseCall only hide the form and set IsFree, so the instance stays alive for reuse.
''' CloseMe is the real release: it clears MyIndex from the SCgang grid and then calls
''' Pool.GangClose. Dragging works only because MouseDown stores the cursor offset that MouseMove
''' uses afterwards.
''' </summary>
Public Class frmGang


  ''' <summary>
  ''' Fields ending in 1 belong to the first player and fields ending in 2 to the second; PrintSheet
  ''' copies every field into CardData.
  ''' </summary>
  Structure CardInfo
    Dim Race As Short
    Dim MenuSelectX As Short
    Dim Alias1 As String
    Dim Alias2 As String
    Dim Fname1 As String
    Dim Fname2 As String

    Dim MatchComment As String
    Dim PassSpot As Short

    Dim Spot1 As Short
    Dim Spot2 As Short
    Dim TxtHandicap As String
    Dim Skill1 As Short
    Dim Skill2 As Short
    Dim Slate As Short
    Dim SlateName As String
    Dim Sex1 As Short
    Dim Sex2 As Short
    Dim Line1 As Short
    Dim Line2 As Short
    Dim FileID1 As Integer
    Dim FileID2 As Integer
  End Structure

  ''' <summary>
  ''' Set to True whenever the form is hidden by cmdCloseCall or by the closing handler.
  ''' </summary>
  Public IsFree As Boolean
  Public MyIndex As Short

  ''' <summary>
  ''' Becomes True on the first drag of the form and is never reset here.
  ''' </summary>
  Public IAmCustomPlaced As Boolean = False

  Public CardDat As frmGang.CardInfo
  Private drag As Boolean
  Public mousex As Integer
  Public mousey As Integer


  Private Sub lblHandDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHandDesc.Click
    RC = MsgBox("These players are already set to their assigned table.", MsgBoxStyle.OkOnly, GameName)
  End Sub

  Private Sub LabDrag_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseDown
    drag = True
    ' Keeps the grab point fixed during the drag; with the cursor at X 500 and Left at 450, mousex
    ' is 50, so moving the cursor to 600 puts Left at 550.
    mousex = Windows.Forms.Cursor.Position.X - Me.Left
    mousey = Windows.Forms.Cursor.Position.Y - Me.Top
  End Sub

  Private Sub LabDrag_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseMove
    If drag Then               ' if mouse is down MOVE the form
      IAmCustomPlaced = True
      Me.Top = Windows.Forms.Cursor.Position.Y - mousey
      'This makes the form's y-position(top) move with the mouse's y-position.
      Me.Left = Windows.Forms.Cursor.Position.X - mousex
      'This makes the form's x-position(left) move with the mouse's x-position.
    End If
  End Sub

  Private Sub LabDrag_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseUp
    drag = False 'Sets drag to FALSE on a MouseUp event
  End Sub

  Private Sub cmdCloseCall_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    IsFree = True
    Me.Hide()
  End Sub
  Private Sub Call_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' Cancel the Closing event from closing the form.
    IsFree = True
    ' Cancelling keeps the instance and its card data alive, so the form can be shown again later;
    ' without this the close would dispose it.
    e.Cancel = True
    ' Hide this Form.
    Me.Hide()
  End Sub
  Private Sub Call_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    TopMost = True
    ShowInTaskbar = False
    ' A press on the rack image is handled by Pool, which matches the tooltip's drag-to-table
    ' hint.
    AddHandler GimaRack.MouseDown, AddressOf Pool.ImaRackD_MouseDown

    ToolTip1.SetToolTip(GimaRack, "Drag to an open " + GameApparatus)

    ' Both texting labels are hidden when no SMS gateway is configured.
    If MySMSgateway = "" Then lblText1.Visible = False : lblText2.Visible = False
    FadeIn(Me)
    Me.TopMost = True
    Windows.Forms.Application.DoEvents()
  End Sub

  Public Sub CloseMe()
    Dim i, p As Short
    ' Scans the whole 20 by 20 grid for the current GangX and sets every slot holding this card's
    ' index to -1 before Pool closes the card, so no slot keeps pointing at it.
    For i = 1 To 20
      For p = 1 To 20
        If SCgang(GangX, i, p) = MyIndex Then SCgang(GangX, i, p) = -1
      Next
    Next
    Pool.GangClose(MyIndex, False)

  End Sub

  Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    CloseMe()
  End Sub
  Private Sub PrintSheet()
    ' PrintCard is called with only two empty strings, so the card's data is copied into the
    ' shared CardData first.
    CardData.MenuSelectX = CardDat.MenuSelectX
    CardData.Alias1 = CardDat.Alias1
    CardData.Alias2 = CardDat.Alias2
    CardData.Fname1 = CardDat.Fname1
    CardData.Fname2 = CardDat.Fname2
    CardData.MatchComment = CardDat.MatchComment
    CardData.Race = CardDat.Race
    CardData.Skill1 = CardDat.Skill1
    CardData.Skill2 = CardDat.Skill2
    CardData.Slate = CardDat.Slate

    CardData.Slatename = CardDat.SlateName
    CardData.PassSpot = CardDat.PassSpot
    CardData.Spot1 = CardDat.Spot1
    CardData.Spot2 = CardDat.Spot2
    CardData.TxtHandicap = CardDat.TxtHandicap

    CardData.Sex1 = CardDat.Sex1
    CardData.Sex2 = CardDat.Sex2
    CardData.Line1 = CardDat.Line1
    CardData.Line2 = CardDat.Line2
    CardData.FileID1 = CardDat.FileID1
    CardData.FileID2 = CardDat.FileID2

    Dim i As Integer
    ' In-use FDC windows lose TopMost so the score dialog or preview is not covered; the loop
    ' below restores TopMost on the same windows.
    For i = 1 To 4
      If FDC(i).IsFree = False Then FDC(i).TopMost = False
    Next

    ' With Tsingle 5 and a scoring system above 0, the score dialog is shown instead of a print
    ' preview; PreviewOnly is reset right after PrintCard returns.
    If Tour.Tsingle = 5 And TourRR.TScoringSystem > 0 Then
      Pool.lblWAIT.Visible = True
      frmLGscore.ShowDialog()
    Else
      PreviewOnly = True
      Pool.PrintCard("", "")
      PreviewOnly = False
    End If

    For i = 1 To 4
      If FDC(i).IsFree = False Then FDC(i).TopMost = True
    Next
  End Sub


  Private Sub lblPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrint.Click
    ' While shuffling, looping or showing the race panel, printing goes ahead only if
    ' Pool.AnswerMe confirms it.
    If BusyShuffling Or Looping Or Pool.panRace.Visible = True Then
      If Pool.AnswerMe = True Then PrintSheet()

    Else
      PrintSheet()
    End If

  End Sub




  Private Sub labDual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labDual.Click
    MoveToNextMonitor(Me, False, False, True)
  End Sub

  Private Sub labSpeaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labSpeaker.Click
    Pool.DoCallSetting(True)
  End Sub

  Private Sub lblCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCA1.Click, lblCA2.Click

    ' A red lblCA1 is the flag; clicking returns both name labels and the rack to the scheme
    ' colour and resets this card's horn image, and does nothing otherwise.
    If lblCA1.BackColor = Color.Red Then
      lblCA1.BackColor = SchemeCol(2)
      lblCA2.BackColor = SchemeCol(2)
      GimaRack.BackColor = SchemeCol(2)
      Pool.ImaHorn(MyIndex).Image = Pool.lblImaHorn.Image
    End If

  End Sub

  Private Sub lblText1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblText1.Click, lblText2.Click
    Dim PlayerI As Short

    ' Only non-members are stopped here. RC 7 is the No answer. After the membership form, the
    ' code continues only if the login succeeded.
    Select Case UserFileLogged
      Case False
        If SetStringVal = False Then
          RC = MsgBox("Text Messaging is only available with an active membership.  Text Messaging allows you to flag players when their table is ready." + vbCrLf + vbCrLf + "Would you like to proceed to the online subscription page now?", MsgBoxStyle.YesNo, GameName)
          If RC = 7 Then Exit Sub
          ReachMem()
          Exit Sub
        Else
          RC = MsgBox("Text Messaging available with membership only.  Would you like to validate your membership?", MsgBoxStyle.YesNo, GameName)
          If RC = 7 Then Exit Sub
          ShowMemberForm()
        End If

        If UserFileLogged = False Then Exit Sub
    End Select


    'Kickback
    If Tour.TRanMan = 4 Then RC = MsgBox("This is a " + DoubleID + " tournament. Teams are formed on the fly during draw and no actual database team-record exist.  To text an individual, retrieve his/her record from the database directly, and hit the green ""Texting"" icon besides the ""Carrier"" field.", MsgBoxStyle.OkOnly, GameName) : Exit Sub


    ' The clicked label picks the recipient: lblText1 texts the first player, and lblText2 texts
    ' the second player.
    If NewSpotHandling Then
      'Added 3.0.4
      Select Case sender.name 'Added 3.2.6x8
        Case "lblText1"
          PlayerI = SelectID(lblCP1.Tag)
          Texting = SMSbuilder(1, lblRaceTo.Text, lblCA1.Text, lblCA2.Text, lblSpot1.Text, lblSpot2.Text, lblWT.Text)
        Case "lblText2"
          PlayerI = SelectID(lblCP2.Tag)
          Texting = SMSbuilder(2, lblRaceTo.Text, lblCA1.Text, lblCA2.Text, lblSpot1.Text, lblSpot2.Text, lblWT.Text)
      End Select

      ' SMSbuilder returns "ERROR" when it cannot build the message, and the text is then
      ' abandoned.
      If Texting = "ERROR" Then RC = MsgBox("Dispatch information incomplete. Texting aborted.", MsgBoxStyle.OkOnly, GameName) : Exit Sub
    Else
      Select Case sender.name 'Added 3.2.6x8
        Case "lblText1"
          PlayerI = SelectID(lblCP1.Tag)
          ' The message names the opponent (lblCA2 for player one) and flattens line breaks in
          ' lblWT into spaces so it fits one line.
          Texting = "Opp: " + lblCA2.Text + " " + lblWT.Text.Replace(vbCrLf, " ") + ". Playtime!"
        Case "lblText2"
          PlayerI = SelectID(lblCP2.Tag)
          Texting = "Opp: " + lblCA1.Text + " " + lblWT.Text.Replace(vbCrLf, " ") + ". Playtime!"
      End Select
    End If
    PassTextingRecord = Tour.TPlayNameMainID(PlayerI)
    CheckSMS(Tour.TPlayName(PlayerI), False)

    ' The SMS dialog opens only when SMScellOnly is non-empty after CheckSMS.
    If SMScellOnly <> "" Then
      SMS.lblSMS.Text = "Texting " + Tour.TPlayFullName(PlayerI) + vbCrLf + SMScellOnly
      TextOptionThisSession = 11
      SMS.ShowDialog()
      Pool.Focus()
      Application.DoEvents()
    End If
  End Sub

  ''' <summary>
  ''' Linear search from index 1 that stops at the first entry whose Tsex is not above 0, or after
  ''' 128 entries, and returns 0 if no trimmed name matches. For example, if entries 1 to 3 are
  ''' filled and entry 2 matches, the result is 2.
  ''' </summary>
  Private Function SelectID(ByVal InFull As String) As Short
    Dim i As Short = 1
    Do While Tour.Tsex(i) > 0
      If InFull = Trim(Tour.TPlayName(i)) Then
        Return i
      End If
      i = i + 1
      If i > 128 Then Exit Do
    Loop
    Return 0
  End Function

  Private Sub TextStick_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TextStick.KeyPress
    ' Enter (13) and Escape (27) both end editing. An empty note hides the box, and a non-empty
    ' note stays visible as focus moves to picGuard. A KeyAscii of 0 marks the key as handled so
    ' nothing is typed.
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

    If KeyAscii = 13 Or KeyAscii = 27 Then
      If Trim(TextStick.Text) = "" Then 'quits
        KeyAscii = 0
        TextStick.Text = ""
        TextStick.Visible = False
      Else
        picGuard.Focus()  ' Send the focus to the picturebox
        KeyAscii = 0
      End If
    End If
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then
      eventArgs.Handled = True
    End If

  End Sub

  ''' <summary>
  ''' Toggles the note box. When shown, it trims the text and focuses the editor only if the note is
  ''' empty.
  ''' </summary>
  Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
    If TextStick.Visible = True Then
      TextStick.Visible = False
      Exit Sub
    Else
      TextStick.Visible = True
      TextStick.Text = Trim(TextStick.Text)

      TextStick.BringToFront()
      If TextStick.Text <> "" Then picGuard.Focus() Else TextStick.Focus()
    End If

  End Sub
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    ' Runs once per start: it switches itself off, then restores the texting labels and hides the
    ' texting notice.
    Timer1.Enabled = False
    lblHandDesc.Enabled = True
    lblTexting.Visible = False
    lblText1.Visible = True
    lblText2.Visible = True
    Windows.Forms.Application.DoEvents()
  End Sub

  Private Sub labID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labID.Click
    RC = MsgBox("This the current dispatch ID# (" & MyIndex & ").  A useful reference for custom positions.", MsgBoxStyle.OkOnly, GameName)
  End Sub


End Class
