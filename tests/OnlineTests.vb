' Issue [online]: the program's online jobs against the servers that .ci/online.sh starts on this machine for its
' publishing host (the name the program keeps in media\publishingurl.txt): FTPS and MariaDB that take any login,
' and the web service behind nginx's TLS. The sign-in service refuses everyone, so the jobs that ask for a member
' are tested up to the refusal.
<Collection("program")>
Public Class OnlineTests
    Implements IDisposable

    Public Sub New()
        ' Read once the main window has finished loading (one of its last steps shows the Elo icon).
        WaitFor(Function() OnUI(Function() Window().lblEloMini.Image IsNot Nothing), 30)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShown()
    End Sub

    ' A page or list that the web service serves for www.<publishing host>.
    Private Shared Function Served(path As String) As String
        Using c As New Net.WebClient()
            Return c.DownloadString("https://www." & PubWebName & "/" & path)
        End Using
    End Function

    ' The folder that stands for the site's tree on the FTP server.
    Private Shared Function Site(path As String) As String
        Return IO.Path.Combine(If(Environment.GetEnvironmentVariable("WELDERA_ONLINE_STATE"), "/var/lib/weldera-online"), "ftp/public_html", path)
    End Function

    Private Shared Sub Click(c As Control)
        c.Invoke(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty}))
    End Sub

    ' The window of type T that work shows (work may show it modally).
    Private Shared Function Shows(Of T As Form)(work As Action) As T
        Window().BeginInvoke(work)
        Dim f As T = Nothing
        WaitFor(Function()
                    f = OnUI(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible))
                    Return f IsNot Nothing
                End Function, 20)
        If f Is Nothing Then
            Dim open As String = OnUI(Function() String.Join(" | ", Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).Select(Function(x) x.GetType().Name & ":" & x.Text & ":" & CStr(x.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(x)))))
            Assert.True(False, GetType(T).Name & " did not show; showing: " & open)
        End If
        Return f
    End Function

    ' The message box that work opens: its text; the box is answered with its first button.
    Private Shared Function Box(work As Action) As String
        Dim b As Form = Opens(work)
        Assert.NotNull(b)
        Dim said As String = CStr(b.Invoke(Function() b.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(b)))
        b.Invoke(Sub() b.Controls.OfType(Of Button)().First().PerformClick())
        Return said
    End Function

    <Fact>
    Public Sub StartLoadsParametersAndFindsNoUpdate()
        Window()
        Assert.True(IsConnectedAtStartup)
        Assert.True(LoadedParametersOK)
        Assert.Equal("Twilio", MySMSgateway)
        Assert.False(NewUpdate)
        ' A version that has no file on the server is one with an update waiting.
        Assert.False(OnUI(Function() FTPSfileexist(ServerRoot & "/update/0.0.1.txt")))
        Assert.True(FTPSnewUpdate)
    End Sub

    <Fact>
    Public Sub LoginIsRefused()
        Dim f As frmWelcome = Shows(Of frmWelcome)(Sub() Window().mnuMyMembership.PerformClick())
        f.Invoke(Sub()
                     f.txtUser.Text = "someone" : f.txtPassword.Text = "secret"
                 End Sub)
        Assert.Contains("does not exist, or is not yet subscribed", Box(Sub() f.butRetry.PerformClick()))
        WaitFor(Function() CStr(f.Invoke(Function() f.lblLog.Text)) = "Error validating user")
        Assert.Equal("Error validating user", CStr(f.Invoke(Function() f.lblLog.Text)))
        Assert.False(UserFileLogged)
        CloseIt(f)
    End Sub

    ' The log backed up to the host; once deleted here, Retrieve ELO Backup brings it back.
    <Fact>
    Public Sub EloLogBackedUpAndRetrievedOnline()
        Window()
        Dim zip As String = Site("budataelo/ELO_" & Trim(SessionUser).PadRight(12, " "c) & Trim(Str(SOFTIDV3)) & ".zip")
        If File.Exists(zip) Then File.Delete(zip)
        Dim log As String = GamePath & EloLogPath & SessionUser & "_EloLog" & IngX
        Dim had As Boolean = File.Exists(log)
        ' A log of one match (25 fields, the match day and number first), when the user has none yet.
        If Not had Then File.WriteAllText(log, "MatchDate/ID" & New String(","c, 24) & vbCrLf & TodayNum & "0001" & String.Concat(Enumerable.Repeat(",0", 24)) & vbCrLf)
        Dim lastBackup As Short = Newset.ShortVar(20)
        Newset.ShortVar(20) = 0
        Try
            OnUI(Sub() ELO_OPEN_AND_ELOLOGALL())
            Assert.Contains("Do you want to proceed with this backup?", String.Join("", MemTourTests.Run(Sub() Window().mnuBackupElo.PerformClick(), "Yes", "Yes", "Yes")))
            Assert.True(File.Exists(zip), zip)
            Assert.Equal(TodayNum, CInt(Newset.ShortVar(20)))
            Dim kept As String = File.ReadAllText(log)
            File.Delete(log)
            Assert.Contains("Your ELO log was retrieved from the backup.", String.Join(" ", MemTourTests.Run(Sub() Window().mnuRetrieveElo.PerformClick())))
            Assert.Equal(kept, File.ReadAllText(log))
        Finally
            Newset.ShortVar(20) = lastBackup : OnUI(Sub() SaveNewSet())
            If Not had Then
                For Each f As String In Directory.GetFiles(GamePath & EloLogPath, "*_EloLog" & IngX)
                    File.Delete(f)
                Next
            End If
            OnUI(Sub() ELO_OPEN_AND_ELOLOGALL())
        End Try
    End Sub

    <Fact>
    Public Sub ReviewPostedAndKept()
        Dim f As frmReview = Shows(Of frmReview)(Sub() Window().mnuReview.PerformClick())
        f.Invoke(Sub()
                     GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.picStar, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 210, 10, 0)})
                     f.txtReview.Text = "Runs our Monday league" : f.txtHall.Text = "Cue Club Online" : f.chkAuth.Checked = True
                 End Sub)
        Dim said As List(Of String) = MemTourTests.Run(Sub() Click(f.lblSubmit), "Yes", "Yes", "Yes")
        Assert.Contains("Thank you for taking the time to review Seldato.", said.Last())
        Dim last As String = Served("reviews").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Last()
        Assert.StartsWith("Seldato Review" & vbTab, last)
        Assert.Contains("Stars:5 NO IMAGE Review:Runs our Monday league (Reviewed by:Cue Club Online)", last)
        CloseIt(f)
    End Sub

    <Fact>
    Public Sub MemberCheckConnectionReachesTheDatabase()
        Dim f As frmMember = Shows(Of frmMember)(Sub() Window().mnuMember.PerformClick())
        Dim said As List(Of String) = MemTourTests.Run(Sub() f.Button1.PerformClick())
        Assert.Empty(said)
        Assert.Equal("Succeed", CStr(f.Invoke(Function() f.labSO.Text)))
        CloseIt(f)
    End Sub

End Class
