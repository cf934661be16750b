' Shows a one-time tip window whose text is chosen by a tip number. PrepMe positions the form,
' fills lblKnow from the Select Case, and then shows it either modelessly or as a blocking dialog.
' The shared TipOn flag and the DidYouSee table tie calls together: while a tip is open, or once a
' number has been shown, later PrepMe calls return without showing anything. Every close path
' clears TipOn again. PassID carries the current tip number to the checkbox handler, which stores
' a per-tip flag in the settings.
Option Explicit On

Public Class DidYou
    ''' <summary>
    ''' Tip number of the current display, kept so that CheckBox1_CheckedChanged writes its flag to
    ''' that tip's slot in Setting.LearnFlag.
    ''' </summary>
    Dim PassID As Short
    ''' <summary>
    ''' True only between a MouseDown and a MouseUp on labDrag, so plain mouse movement over the
    ''' label does not move the form.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' mousex and mousey hold the cursor's offset from the form's top-left corner at the moment of
    ''' the press, in screen coordinates.
    ''' </summary>
    Public mousex As Integer
    Public mousey As Integer

    ''' <summary>
    ''' Stores the grab offset. For example, with the cursor at X 500 and Left at 300, mousex
    ''' becomes 200.
    ''' </summary>
    Private Sub LabDrag_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseDown
        Me.drag = True
        Me.mousex = Cursor.Position.X - Me.Left
        Me.mousey = Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Keeps the grab offset constant while dragging. Continuing the example, moving the cursor to
    ''' X 520 sets Left to 320, so the form follows the cursor without jumping to it.
    ''' </summary>
    Private Sub labDrag_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseMove

        If Me.drag Then
            Me.Top = Cursor.Position.Y - Me.mousey
            Me.Left = Cursor.Position.X - Me.mousex
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag, so later MouseMove events leave the form where it is.
    ''' </summary>
    Private Sub LabDrag_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseUp
        Me.drag = False
    End Sub
    ''' <summary>
    ''' TheMess selects the tip text for values 1 to 29. Any other value leaves lblKnow with its
    ''' current text, but the tip is still marked seen and shown. HardIn shows the form modally and
    ''' blocks the caller until it closes. OnTimer lets Timer1 close the form when its interval
    ''' expires. KeepOn hides the "don't show" checkbox.
    ''' </summary>
    Public Sub PrepMe(ByVal TheMess As Short, Optional ByVal HardIn As Boolean = False, Optional ByVal OnTimer As Boolean = False, Optional ByVal KeepOn As Boolean = False)

        ' The guard runs before any positioning or flagging, so a refused call changes nothing. A
        ' tip number is shown at most once for as long as its DidYouSee entry stays True.
        If TipOn OrElse DidYouSee(TheMess) Then Exit Sub

        ' Places the form one third of the way into the free horizontal space of Pool. For
        ' example, Pool.Left 100, Pool.Width 1000 and Width 400 give 100 + 600 / 3 = 300. The
        ' vertical position measures from 0 against Lheight, not from Pool.Top. CInt rounds the
        ' fractional results.
        Left = CInt(Pool.Left + (Pool.Width - Width) / 3)
        Top = CInt((Lheight - Height) / 3)

        Icon = Pool.Icon
        If KeepOn Then CheckBox1.Visible = False
        ' Enabling a timer that is already running does not restart its countdown, so turning
        ' Timer1 off and back on makes the auto-close interval start fresh for this tip.
        If OnTimer Then
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If

        ' Saved before the Select Case so the checkbox handler always refers to the tip being
        ' shown now.
        PassID = TheMess

        ' Each text is built at call time from current globals such as GameApparatus, PubWebName
        ' and MaxChip, so it reflects the settings in force when the tip appears.
        Select Case TheMess
            Case 1
                lblKnow.Text = "Hit the Vise at the bottom of the " & GameApparatus _
                               & "-strip to maximize visible brackets and minimize scrolling (results will vary based on resolution).  We recommend " & _
                               "using non graphical bracket in condensed mode for clarity, see ""Setup-Settings""."
            Case 2
                lblKnow.Text = "The ""Timer Off"" flashing on the right is a reminder to turn your table timers ON when the tournament is in progress " & _
                               "so you can monitor the time spent on the " & GameApparatus & "s, and have that data included on some reports.  " & _
                               "Seldato also uses the timers information to calculate the average minutes per game.  To turn ON, hit the red clock " & _
                               "at the top of the " & GameApparatus & "-strip." & vbCrLf & vbCrLf & "If, for any reason, you need to reset an individual timer to zero, click on it and follow instructions."
            Case 3
                lblKnow.Text = "Once the bracket are set and the tournament is in progress, you can select alternate sport graphic from menu " & _
                               """Setup""-""Select Alternate Graphics""."

            Case 4
                lblKnow.Text = "Please Note: When the brackets are in condensed mode, scheduling will be hidden (if in use) and bracket match-info will be turned off."
            Case 5
                lblKnow.Text = "An easier way to bring a specific " & GameApparatus & " in view is to right-click the corresponding mini-icon at the bottom of the screen."
            Case 6
                lblKnow.Text = "To access the current data directory in ""File Explorer"", select ""Open Data Directory..."" from the ""Tool"" menu.)"
            Case 7
                lblKnow.Text = "Use the icon at the top-right of the " & GameApparatus & "-strip to decrease/increase the font-size used in the bracket." & vbCrLf & vbCrLf & "Left-click to decrease size, right-click to increase size.  The following 5 point-sizes are available; 7-8-9-10 and 12, and each in regular or bold."
            Case 8
                lblKnow.Text = "You may also use the mouse-wheel to scroll large bracket." & vbCrLf & vbCrLf & "The bracket position can be further fine-tuned by holding-down your mouse right-button anywhere on the bracket-background and dragging your mouse."
            Case 9
                lblKnow.Text = "When a tournament is in Setup, and a player's record is loaded in the bottom section, you can process the registration by right-clicking the listing." & vbCrLf & vbCrLf & "Seldato will perform the regular validation and will show ""REGISTERED"" if successful."
            Case 10
                ' Tip 10 has two wordings: one when Tour.Tsingle equals 5, and one for any other
                ' value.
                If Tour.Tsingle = 5 Then
                    lblKnow.Text = "From the middle-section; Enter up to 5 lines of text specific to this event.  This information will be printed on the flyer and published on the WEB.  Defaults can be entered in menu ""Setup""-""Settings and Defaults""." & vbCrLf & vbCrLf & "You also dispose of 2000 characters for a foot-note printed on all scorecards for this event.  Click the ""Folder"" icon to import any existing text-file (Seldato supplies some example files at installation)"
                Else
                    lblKnow.Text = "Click ""Additional Settings"" in section (10) to enter up to 5 lines of text specific to this event.  This information will be printed on the flyer and published on the WEB (with membership).  Defaults can be entered in menu ""Setup""-""Settings and Defaults""." & vbCrLf & vbCrLf & "You also dispose of 2000 characters for a foot-note printed on all scorecards for this event.  Check out ""Setup""-""Organization Info"" for an additional 4 lines relates to the organization."
                End If
            Case 11
                lblKnow.Text = "When the ""Modified"" format is in use, and the ""Shuffling"" option is ""ON"", a triple-bell warning will sound if the players are sent to a " & GameApparatus & " while the returning-position has not yet been shuffled (Indicated by a white background).  When a returning-position has been shuffled or drawn, the position's background color turns yellow." & vbCrLf & vbCrLf & "You can manually switch the status of a position from white to yellow, and vice versa, by right-clicking the position."
            Case 12
                ' Tip 12 has three variants. Without MySMSadvanced it shows the basic texting
                ' explanation. With it, Newset.ShortVar(16) equal to 1 selects the "auto-text was
                ' just attempted" message, and any other value selects the text explaining how to
                ' turn Auto-Text on.
                If MySMSadvanced Then
                    If Newset.ShortVar(16) = 1 Then
                        lblKnow.Text = "ADVANCED SMS / AUTO-TEXTING (SEE ONLINE VIDEO)" & vbCrLf & "As per your ""Auto-Text"" setting in ""Settings and Defaults"", Seldato just attempted to text both players their " & GameApparatus & "# and opponent info.  " & _
                                       "If successful, the player's texting icons are green and display an arrow, otherwise they are yellow or red and display the issue when clicked.  As usual, you may click a player's texting icon to open " & _
                                       "the regular texting window." & vbCrLf & vbCrLf & _
                                       "Note that a successful attempt may still fail to reach the recipient if the # is a landline or invalid, or a ""STOP"" reply was previously sent."
                    Else
                        lblKnow.Text = "ADVANCED SMS / AUTO-TEXTING (SEE ONLINE VIDEO)" & vbCrLf & "You may turn ""Auto-Text"" ON in ""Settings and Defaults"", and Seldato will automatically attempt to text both players their " & GameApparatus & "# and opponent info when they are dropped " & _
                      "on a " & GameApparatus & " and the dispatch window opens." & vbCrLf & vbCrLf & "When Auto-Texts is successful, the player's text icons will display an arrow.  If it fails, the text icon are yellow or red and display the issue " & _
                      "when clicked.  As usual, you may click a player's texting icon to open the regular texting window."
                    End If
                Else

                    lblKnow.Text = "If a player's Cell # is properly recorded in the database and ""Opt-in"" is checked, and the country SMS is available, the player's text icons in the dispatch window will be green." & vbCrLf & vbCrLf & "Otherwise the text icon are yellow or red, and you may click the icon to display the issue preventing texting to this player." & vbCrLf & vbCrLf & "Note that even with a green icon, texting to this player may still fail if the # is a landline or invalid, or the recipient previously send a ""STOP"" reply."
                End If
            Case 13
                lblKnow.Text = "Right-click to print-preview.  Left-click to go straight to printer.  If the sheet is blank, all Total fields will be blanked-out, and ready for manual entries.  If any scores or feats already exist, all Totals will be printed." & vbCrLf & vbCrLf & "You may opt to print your scorecards on legal-size paper at 125% zoom by selecting the option ""Print on Legal-size"" in the Round-Robin settings window. You may print a blank Lineup scorecard from the link at the bottom-left."
            Case 14
                ' RTratio() is called here, while the text is built, and its result is
                ' concatenated into the message.
                lblKnow.Text = "Click the icon on the right to select an image to personalize your bracket area. (Unless already done, you will be offered to download a free collection of optimized background images from Welroto.example.) The selected image will stretch to fill the top section of the bracket area, and the bottom section will use a filler color matching the color of the bottom-right pixel of your image." & vbCrLf & vbCrLf & "When creating your own image, use a resolution as close as possible to your current bracket visible workspace of " & RTratio() & " The selected image will reload automatically between sessions."
            Case 15
                lblKnow.Text = "In a Round-Robin, the handicap in use for each round is selected from the Round-Robin settings window." & vbCrLf & vbCrLf & "Click the ""Handicap/Scoring-System"" column to open the familiar handicap-selection window."
            Case 16
                lblKnow.Text = "Click the Icon below the Round # (top-right) to access all Round-Robin settings." & vbCrLf & vbCrLf & "This is where you specify the time/location for each round, split the round in multiple sessions (when available tables are limited), select the scoring system in use or select each session's handicap, etc." & vbCrLf & vbCrLf & "Check out our complete Round-Robin tutorial video at www." & PubWebName & ""
            Case 17
                lblKnow.Text = """Out for delivery"" indicates that your message was successfully sent, received and processed by our SMS Gateway. " & _
                               " Note that the delivery may still fail in cases where a landline, or an invalid # was supplied, or if the recipient previously used a ""STOP"" reply to block " & _
                               "subsequent message." & vbCrLf & vbCrLf & "The mention ""No-Reply"" is added to all messages since this is a one-way SMS.  Your customers must use your own contact info to reach you directly."
            Case 18
                lblKnow.Text = "By default Seldato displays a player's stack of chips graphically on the bracket, both remaining and spent.  Some may prefer a CHIP-count, which might be easier to read when a higher number of chips are at play." & vbCrLf & vbCrLf & "An option is available in menu ""Setup""-""Settings and Defaults"" where you may set your preference.   Note that if a CHIP stack exceeds " & MaxChip & ", Seldato uses the text display regardless of the option setting."
            Case 19
                ' Pop19Text is placed in front of the fixed part of tip 19, so the first sentences
                ' come from elsewhere.
                lblKnow.Text = Pop19Text & "  If you wish to make ""LINE-UP"" changes, it is recommended to close the current database window, and access the database-record directly from the scorecard where the changes takes effect (""Rolodex"" icon to the right of the competitor's header)." & vbCrLf & vbCrLf & "As a general rule, scorecards with the ""LINE-UP SECTION"" at status ""CONFIRMED"" are frozen in time, and not affected by any database updates."
            Case 20
                lblKnow.Text = "To access an individual Team member's record;" & vbCrLf & vbCrLf & "●Click ""Open Team Member Detail"" (below the rating fields) to open the team member's window." & vbCrLf & vbCrLf & "●Select the member and hit the double-SQUARE-arrow (bottom-right of the members listing) to load the record." & vbCrLf & vbCrLf & "●Make your changes, hit ""Update"" and close the database."

            Case 21
                lblKnow.Text = "The player's ""8-Ball Average"" rating is automatically maintained/updated by Seldato during the course of an 8-Ball Round-Robin competition USING THE 10 or 17 POINT-SYSTEM." & vbCrLf & vbCrLf & "You may still access the field to set the initial value of a new player, allowing you to handicap the Round-Robin right from the start (1 decimal is allowed).  If you are not hosting any 8-Ball Round-Robin event with point-system, you may use this field to log other rating, and output this value when ""No-Handicap"" is selected. "
            Case 22
                lblKnow.Text = "The record being seeded now shows ""="" in the listing next to the position #." & vbCrLf & vbCrLf & "This competitors line-up position is now ""frozen"", it cannot be swapped manually, and will not be changed if a randomizing takes place (section 10)."
            Case 23
                lblKnow.Text = "The ""SKL"" icon toggles (Hide/Show) the display of the player's skill, on-screen and from all reports.  When ""Hiding"", the icon is red, otherwise black." & vbCrLf & vbCrLf & "This is a temporary ""per-event"" settings that returns to ""ON"" when the event is closed, or switching handicap, or restarting Seldato.  Note that you can only hide the skills for Non-Handicapped event.  Use this option when skills are irrelevant, or for any other local reasons."
            Case 24
                lblKnow.Text = "When viewing a bracket in your browser, mouse-down anywhere on the bracket to drag it left/right within the viewing window.  Use the scrollbar or mouse wheel to scroll up/down."
            Case 25
                lblKnow.Text = "When the regular CHIP session first starts, you must open the # of " & GameApparatus & " currently available for the event.  This will also create the ""Waiting Area"".  Players in the waiting-area are moving right-to-left, and down, " & _
                    "until they are next in line for an open table." & vbCrLf & vbCrLf & "The match winner, or loser, based on your settings, remains at the table, and moves to the left side of the bracket.  The other goes back " & _
                    "up the waiting line.  A player out of chip is ""ELIMINATED"", and no longer moves down.  Detailed tutorial videos on the CHIP format and the Buy-Back option are available at " & PubWebName & "."

            Case 26
                ' Shows only the first entry of TourRR.RoundRace as the current race.
                lblKnow.Text = "The currently selected Race (or Range) for this session is """ & TourRR.RoundRace(1) & """ (shown at the top-center when no messages are scrolling).  Click the ""Racing-Horses"" icon at the top-right to modify." & vbCrLf & vbCrLf & "The current handicap can be modified by clicking the ""Wheel-Chair"" icon at the bottom-left.  Any modifications to these 2 settings will affect all ""in-progress"" and future matches for this event.  Completed matches are not affected."
            Case 27
                lblKnow.Text = "To modify the default races for the various bracket level (shown at the top), click the ""Racing-Horses"" icon at the top-right." & vbCrLf & vbCrLf & "This utility allows you to adjust the default races for every format, or for the current event only.  Completed matches are not affected." & vbCrLf & vbCrLf & "Watch our online ""Race and Handicap"" video for more info."
            Case 28
                lblKnow.Text = "Scroll on-screen bracket automatically.  To be turned ON by the TD when the tourney is idling, allowing the audience to view different sections of the bracket." & vbCrLf & vbCrLf & "This function relieves the TD from repeated ""scrolling requests"" by the audience and players." & vbCrLf & vbCrLf & "To avoid conflict with other scrolling functions, Auto-scroll can only be turned (or retuned to) ON ""manually"" as needed, and will turn itself OFF when any action takes place.  Adjust delay in ""Settings and Default""."

            Case 29
                ' LongNameFirstRelease is inserted twice so that both sentences name the same
                ' minimum version.
                lblKnow.Text = "IMPORTANT PLEASE READ;  This version uses the NEW First & Last Name database fields.  If you are using Seldato on more than 1 device, please ensure to upgrade all other Seldato copie to version " & LongNameFirstRelease & " or higher to preserve name record integrity." & vbCrLf & vbCrLf & "The first name will be missing if this database is opened by a version earlier than " & LongNameFirstRelease & "." & vbCrLf & vbCrLf & "Click the ""NEW"" icon to the right of the First Name field for more detail."
        End Select
        ' These flags are set only after a refusal is no longer possible. From here on, TipOn
        ' blocks every other PrepMe call until butHide_Click or DidYou_FormClosing clears it, and
        ' DidYouSee blocks this tip number permanently.
        TipOn = True
        DidYouSee(TheMess) = True
        ' Keeps the tip above other windows, including the main window that called it.
        TopMost = True

        ' ShowDialog does not return until the form closes, so Timer2 blinks the hide button only
        ' while the modal tip is up and is switched off right after. The modeless Show returns at
        ' once and never starts Timer2.
        If HardIn Then
            Timer2.Enabled = True
            ShowDialog()
            Timer2.Enabled = False
        Else
            Show()
        End If
    End Sub

    ''' <summary>
    ''' Clears TipOn before closing. DidYou_FormClosing clears it again, so the result is the same
    ''' on every close path.
    ''' </summary>
    Private Sub butHide_Click(sender As Object, e As EventArgs) Handles butHide.Click
        TipOn = False
        Close()
    End Sub

    ''' <summary>
    ''' Writes the checkbox state into the LearnFlag slot of the tip recorded by PrepMe, then saves
    ''' the settings at once, so each toggle is stored immediately.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Setting.LearnFlag(PassID) = CheckBox1.Checked
        SaveSettings(False)
    End Sub
    ''' <summary>
    ''' Runs on every close path: the hide button, Timer1 or the window's own close box. Timer1 is
    ''' stopped so it cannot tick against a closing form. The form is handed to DisposeLater rather
    ''' than disposed inside its own closing event.
    ''' </summary>
    Private Sub DidYou_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        TipOn = False
        Timer1.Enabled = False
        DisposeLater(Me)
    End Sub

    ''' <summary>
    ''' Fires only if PrepMe restarted Timer1 because of OnTimer. It closes the tip after one
    ''' interval, and DidYou_FormClosing then stops the timer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Close()
    End Sub

    ''' <summary>
    ''' Alternates the hide button between red and silver on each tick to draw attention to it
    ''' during a modal tip. Any starting color other than red turns red on the first tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If butHide.BackColor = Color.Red Then
            butHide.BackColor = Color.Silver
        Else
            butHide.BackColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Copies the whole text currently shown in lblKnow to the clipboard and confirms with a
    ''' message box titled with GameName. The box's return value is stored in RC.
    ''' </summary>
    Private Sub lblClip_Click(sender As Object, e As EventArgs) Handles lblClip.Click
        Clipboard.SetText(lblKnow.Text)
        RC = MsgBox("Content copied to clipboard.", , GameName)
    End Sub
End Class
