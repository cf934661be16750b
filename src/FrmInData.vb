' Lets the user find a folder that holds player.plr and import it, either by probing a few fixed
' folders or by browsing with the drive and directory lists. Dir1_Change is the one place that
' recognises the file: it sets FavPath and GotPath and enables cmdImport. LocateDir relies on that
' by assigning Dir1.Path and then testing GotPath. The form starts narrow (248) with the lists
' hidden and widens to 431 to show them for manual browsing. cmdImport_Click passes FavPath plus
' the file name to SQLbase.OpenFile5 and reports the count it reads back from RC.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class FrmInData
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True only by Dir1_Change when player.plr is found; LocateDir clears it first and
    ''' checks it after each probe.
    ''' </summary>
    Dim GotPath As Boolean
    ''' <summary>
    ''' Progress step count for ShowProg; it is never reset, so each call adds 171/15 to the bar
    ''' width.
    ''' </summary>
    Dim Spot As Short
	''' <summary>
	''' Always stored with a trailing backslash so the file name can be appended directly.
	''' </summary>
	Dim FavPath As String
    Dim Fnam As Short
    Private Sub ShowProg()

        Spot = Spot + 1
        ' With Spot = 5 the width is 171 * 5 / 15 = 57; at 15 calls the bar reaches its full 171.
        lblProg.Width = 171.0 * Spot / 15
        System.Windows.Forms.Application.DoEvents()

    End Sub

	Private Sub cmdImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImport.Click
        Dim ImportErr As Boolean
        ' Holds the record count, which is shown in the completion message.
        Dim Fnam As Short
        Dim Ft As String

        ' Any error runs the handler, which sets ImportErr and resumes at the next statement, so
        ' the cursor is still reset and the form still closes.
        On Error GoTo ImportGlobalError

        cmdImport.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        Label1.Text = "Importing Database..."
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()

        FileClose(3)
        FileClose(4)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ImportErr = False
        ' For example, "C:\x\data\" becomes "C:\x\data\player.plr".
        Ft = FavPath & "player.plr"


        Image1.Visible = True
        SQLbase.OpenFile5(Ft)
        ' RC is read as the number of imported records right after OpenFile5, then cleared.
        Fnam = RC
        RC = 0
        Image1.Visible = False

        Label1.Text = "Import Completed..."
        System.Windows.Forms.Application.DoEvents()

        System.Windows.Forms.Application.DoEvents()
        ' ImportErr is True only if the error handler ran at least once.
        If ImportErr Then
            RC = MsgBox("Some errors occur during the Import process.", MsgBoxStyle.Exclamation, GameName)
        Else
            RC = MsgBox("Your player database has been successfuly imported." & vbCrLf & vbCrLf & "Total records imported: " & Fnam, MsgBoxStyle.OkOnly, "Import Completed")
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close()
        Exit Sub

ImportGlobalError: 
        ImportErr = True
        ErrorNotice(Err.Number, "cmdImport")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Continues after the failing statement, so the rest of the import steps still run.
        Resume Next
	End Sub

	Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Change
        Dim I As Short
        ' Repointing File1 refreshes its list, which is then scanned for the database file.
        File1.Path = Dir1.Path

        For I = 0 To File1.Items.Count - 1
            ' UCase makes the match case-insensitive, so "Player.plr" and "PLAYER.PLR" both count.
            If UCase(File1.Items(I)) = "PLAYER.PLR" Then
                FavPath = Dir1.Path
                GotPath = True
                If RRight(FavPath, 1) <> "\" Then FavPath = FavPath & "\"
                Label1.Text = "Ready to import from... " & FavPath
                ' Label2 appears only in the narrow layout, where it offers to reveal the browsing
                ' lists.
                If Me.Width <> 431 Then Label2.Visible = True
                cmdImport.Enabled = True
                ' Keeps the drive list in step with the folder that was found.
                Drive1.Drive = Dir1.Path
                Exit Sub
            End If
        Next I
        ' No match was found: import stays disabled and the status text is cleared.
        Image1.Visible = False

        cmdImport.Enabled = False
        Label1.Text = ""


	End Sub

	Private Sub Dir1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.SelectedIndexChanged
        ' Setting Path raises Dir1.Change, which rescans the new folder for the file.
        Dir1.Path = Dir1.DirList(Dir1.DirListIndex)
	End Sub

	Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
        On Error GoTo Drive1_Error

        ' Switching drive moves the folder list to that drive's root and triggers a rescan.
        Dir1.Path = Drive1.Drive
        Dir1_SelectedIndexChanged(Dir1, New System.EventArgs())
        Exit Sub

Drive1_Error: 
        ' Error 68 is VB's "Device unavailable".
        If Err.Number = 68 Then
            ' OkCancel (1) Or YesNo (4) gives style 5, which is RetryCancel, so the user can pick
            ' Retry.
            RC = MsgBox("Drive is not available.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "FennerenLab")
            ' Retry repeats the drive change; Cancel falls through to the next line.
            If RC = MsgBoxResult.Retry Then Resume
            ' Falls back to the second entry in the drive list and then resumes after the failing
            ' line.
            Drive1.Drive = Drive1.Items(1)

            Resume Next
        Else
            RC = MsgBox("Unknow error. " & Err.Description, MsgBoxStyle.Exclamation, "C&SL search")
            Resume Next
        End If

	End Sub

    Private Sub FrmInData_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        DisposeLater(Me)
    End Sub

    Private Sub FrmInData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Opens narrow, centred horizontally and a third of the way down within Lwidth by Lheight.
        Me.Width = 248
        Me.Left = (Lwidth - Me.Width) / 2
        Me.Top = (Lheight - Me.Height) / 3
        Me.Icon = Pool.Icon
        imaLog.Image = Pool.PicSimGame.Image
        Dim OS As String

        OS = GetOSVersion()
        ' The label is shown only when GetOSVersion returns exactly one of these two strings.
        If OS = "Windows Vista" Or OS = "Window 7" Then
            Label4.Visible = True
        Else
            Label4.Visible = False
        End If

        Label1.Text = "Select ""Auto"" for " & GameName & " to search your PC, ""Manual"" to select a specific directory"
        Label2.Font = VB6.FontChangeUnderline(Label2.Font, True)
    End Sub

    ''' <summary>
    ''' Tries up to four candidate folders in a fixed order and stops at the first where Dir1_Change
    ''' finds player.plr. Returns True on success, False if none match.
    ''' </summary>
    Private Function LocateDir() As Boolean
        Dim TestDir As String
        GotPath = False
        LocateDir = False
        ' An error, such as an inaccessible folder, skips that assignment and goes on to the next
        ' probe.
        On Error GoTo LocateDirError

        Label1.Text = "Trying to locate V2.3 player database, please wait..."
        butSearch.Enabled = False
        butIwill.Enabled = False

        System.Windows.Forms.Application.DoEvents()
        'Windows Vista could block access to our limited rights path
        ' so we're trying at least the standard 2.3 program path first

        TestDir = CoreGamePath & "data\"
        ' Assigning the path makes Dir1_Change run, and that may set GotPath.
        If System.IO.Directory.Exists(TestDir) Then Dir1.Path = TestDir
        If GotPath Then GoTo LocateDirOK

        TestDir = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        ' Adds a trailing backslash if missing; the same step repeats for each later candidate
        ' path.
        If Not RRight(TestDir, 1) = "\" Then TestDir = TestDir & "\"
        TestDir = TestDir & "SeldaTo\data\"

        If System.IO.Directory.Exists(TestDir) Then Dir1.Path = TestDir
        If GotPath Then GoTo LocateDirOK

        'then try latest standard system user profile
        TestDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        If Not RRight(TestDir, 1) = "\" Then TestDir = TestDir & "\"
        TestDir = TestDir & "ingpool23\data\"

        If System.IO.Directory.Exists(TestDir) Then Dir1.Path = TestDir
        If GotPath Then GoTo LocateDirOK

        TestDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        If Not RRight(TestDir, 1) = "\" Then TestDir = TestDir & "\"
        TestDir = TestDir & "SeldaTo\data\"
        If System.IO.Directory.Exists(TestDir) Then Dir1.Path = TestDir
        If GotPath Then GoTo LocateDirOK

        ' None of the candidates held the file.
        Return False

LocateDirOK: 
        Return True

LocateDirError: 
        Resume Next
    End Function

    Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
        Label1.Text = ""
        Label2.Visible = False
        imaSide.Visible = False
        ' Switches to the wide manual layout and shows the drive and folder lists.
        Me.Width = 431
        Me.Left = (Lwidth - Me.Width) / 2
        Drive1.Visible = True
        Dir1.Visible = True

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' Explains the skill clamping used during import, then lists WRating and WRatingX from 10
        ' down to 1.
        RC = MsgBox("V3.0 skill range is from 1 to 10 as detailled below.  During import, any skill below 1 will be logged as 1 and any skill higher than 7 will be logged as 7.  Some built-in " & GameName & " handicap table are dealing with skills between 2 and 7 to comply with major associations.  If an adjustment is made to a player's skill during imports, a text will be added in the ""Add Info"" comment section of his/her record to this effect (Ex. ""V2.3SL: 12"")." & vbCrLf & vbCrLf & "(Statistics show that 69% of male pool players are Skill Level 4 and higher, while 78% of female are Skill Level 3 and below.)" & vbCrLf & vbCrLf & WRating(10) & ": " & WRatingX(10) & vbCrLf & WRating(9) & ": " & WRatingX(9) & vbCrLf & WRating(8) & ": " & WRatingX(8) & vbCrLf & WRating(7) & ": " & WRatingX(7) & vbCrLf & WRating(6) & ": " & WRatingX(6) & vbCrLf & WRating(5) & ": " & WRatingX(5) & vbCrLf & WRating(4) & ": " & WRatingX(4) & " (69% Male)" & vbCrLf & WRating(3) & ": " & WRatingX(3) & " (78% Female)" & vbCrLf & WRating(2) & ": " & WRatingX(2) & vbCrLf & WRating(1) & ": " & WRatingX(1) & vbCrLf, MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click
        Me.Width = 248
        Me.Left = (Lwidth - Me.Width) / 2
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        imaSide.Visible = True
        Drive1.Visible = False
        Dir1.Visible = False
        ' Import stays disabled until a search or manual selection finds the file.
        cmdImport.Enabled = False

        Label1.Text = "Trying to locate V2.3 player database," & vbCrLf & vbCrLf & "Please wait..."
        System.Windows.Forms.Application.DoEvents()
        ' If the search fails, the form switches to the manual layout so the user can browse.
        If LocateDir() = True Then
            cmdImport.Enabled = True
        Else
            imaSide.Visible = False
            Me.Width = 431
            Me.Left = (Lwidth - Me.Width) / 2
            Drive1.Visible = True
            Dir1.Visible = True
            cmdImport.Enabled = False
            Label1.Text = "Cannot locate V2.3 player database ""Player.plr"" file.  Please locate directory manually."
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub butIwill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butIwill.Click
        imaSide.Visible = False
        Me.Width = 431
        Me.Left = (Lwidth - Me.Width) / 2

        Drive1.Visible = True
        Dir1.Visible = True
        ' Import stays disabled until Dir1_Change finds the file in a chosen folder.
        cmdImport.Enabled = False
        Label1.Text = "Select Directory to search for V2.3 player database."

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' Shown through Label4, which is visible only on the operating systems checked in Load.
        RC = MsgBox("If you have difficulty locating your V2.3 database, this may be the result of VISTA's extreme security settings.  Using a ""Manual Search"" try to locate the following VISTA virtual store path to locate your player database file ""player.plr"";  c:\users\[username]\appdata\local\virtualstore\", MsgBoxStyle.OkOnly, GameName)
    End Sub
End Class
