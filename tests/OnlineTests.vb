' The program's online jobs against the servers that .ci/online.sh starts on this machine for its
' publishing host (the name the program keeps in media\publishingurl.txt): FTPS and MariaDB that take any login,
' and the web service behind nginx's TLS. The sign-in service refuses everyone: the jobs that ask for a member
' begin from the state a member's start leaves (AsMember), those that don't ask for one run up to the refusal.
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
    Friend Shared Function Served(path As String) As String
        Using c As New Net.WebClient()
            Return c.DownloadString("https://www." & PubWebName & "/" & path)
        End Using
    End Function

    ' The folder that stands for the site's tree on the FTP server.
    Friend Shared Function Site(path As String) As String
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
            Assert.True(False, GetType(T).Name & " did not show; showing: " & open & " " & MsgRecord)
        End If
        Return f
    End Function

    ' The message box that work opens: its text; the box is answered with its first button.
    Private Shared Function Box(work As Action) As String
        Dim b As Form = Opens(work)
        Assert.NotNull(b)
        Dim said As String = CStr(b.Invoke(Function() b.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(b)))
        b.Invoke(Sub() b.Controls.OfType(Of Button)().First().PerformClick())
        Answered(b)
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
        ' Mono shows it before its Load has run, which blanks the login fields.
        Settle(f)
        f.Invoke(Sub()
                     f.txtUser.Text = "someone" : f.txtPassword.Text = "secret"
                 End Sub)
        Assert.Contains("does not exist, or is not yet subscribed", Box(Sub() f.butRetry.PerformClick()))
        WaitFor(Function() CStr(f.Invoke(Function() f.lblLog.Text)) = "Error validating user")
        Assert.Equal("Error validating user", CStr(f.Invoke(Function() f.lblLog.Text)))
        Assert.False(UserFileLogged)
        ' Close then leaves the window ("Returning to ...") and the main window is usable again.
        f.BeginInvoke(Sub() f.butClose.PerformClick())
        WaitFor(Function() f.IsDisposed OrElse Not f.Visible)
        Assert.True(f.IsDisposed OrElse Not f.Visible, "the welcome window stays")
        WaitFor(Function() OnUI(Function() Window().Enabled))
        Assert.True(OnUI(Function() Window().Enabled))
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
            ' The wait window that told of the backup has closed.
            Assert.False(OnUI(Function() Application.OpenForms.OfType(Of frmWait)().Any(Function(x) x.Visible)))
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

    ' Tool > Upload Tournament of a drawn double elimination: its bracket is built from the stored layout, each player
    ' at his slot's place on the main window (80 lower, under the page's bands), and posted.
    <Fact>
    Public Sub UploadOfADrawnDoubleEliminationPostsItsBracketWithThePlayers()
        Dim w As Pool = Window()
        Try
            AsMember(Sub() Published(Sub()
                                         OnUI(Sub()
                                                  w.NewTour()
                                                  Tour.Tname = "DblUp" : Tour.TourName = "DblUp" : Tour.Tsingle = 2 : Tour.TGameType = 1
                                                  Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "DblUp.tmn")
                                                  For k As Short = 1 To 6
                                                      Tour.TPlayName(k) = "P" & k : Tour.TPlayNameMainID(k) = k : Tour.TPlayFullName(k) = "Player " & k : Tour.Tsex(k) = 1
                                                  Next
                                                  Seat(w, 6, True)
                                                  w.AssignBye(False)
                                              End Sub)
                                         ' Each player's slot in the winners' rounds on screen, as the row the page must hold.
                                         Dim spots As List(Of String) = OnUI(Function() w.PlayRoot.Skip(225).Take(31).Where(Function(r) r.Visible AndAlso r.Text Like "P#").Select(Function(r) Mid(r.Name, 10) & "," & r.Left & "," & (r.Top + 80) & "," & r.Width & "," & r.Height & ",\d,Player " & Mid(r.Text, 2) & "<br>").ToList())
                                         Assert.Equal(14, spots.Count)
                                         Assert.Empty(MemTourTests.Run(Sub() w.mnuUpload.PerformClick()))
                                         Dim up = OnUI(Function() Application.OpenForms.OfType(Of frmUpload)().First())
                                         Assert.Equal("Upload Successful", CStr(up.Invoke(Function() up.lblLog.Text)))
                                         Dim page As String = Served("tour/" & Trim(Tour.Tid))
                                         For Each spot As String In spots
                                             Assert.Matches(spot, page)
                                         Next
                                         Assert.Contains("<th>Rule5</th><td>X</td>", page)
                                         MemTourTests.Run(Sub() MemTourTests.Click(up.labclose))
                                     End Sub))
        Finally
            OnUI(Sub() w.ResetOperatingVariable())
        End Try
    End Sub

    ' Every layout SetBluePrint can pick (by format, bracket size, cut-off and round-robin size, else its fallback)
    ' holds a bracket text.
    <Fact>
    Public Sub SetBluePrintFindsALayoutForEveryFormatAndSize()
        Window()
        Dim pick = GetType(frmUpload).GetMethod("SetBluePrint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim picked = GetType(frmUpload).GetField("BluePrintText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim empty As New List(Of String)
        OnUI(Sub()
                 Dim up As frmUpload = WeldeRa.My.MyProject.Forms.frmUpload
                 Dim ts As Short = Tour.Tsingle, size As Short = Bk, d6 As Short = Tour.TDefinition(6), d7 As Short = Tour.TDefinition(7), wheel As Integer = PassUboundWheel
                 Try
                     For Each Tour.Tsingle In {1S, 2S, 3S, 4S, 5S}
                         For Each Bk In {16S, 32S, 64S, 128S}
                             For cut As Integer = 1 To 8
                                 Tour.TDefinition(6) = (cut + 1) \ 2 : Tour.TDefinition(7) = cut Mod 2
                                 For PassUboundWheel = 1 To 63 Step 2
                                     pick.Invoke(up, Nothing)
                                     Dim box As TextBox = picked.GetValue(up)
                                     If Not box.Text.StartsWith("CSVX,SETTINGS,,,," & vbCrLf) Then empty.Add(box.Name)
                                 Next
                             Next
                         Next
                     Next
                 Finally
                     Tour.Tsingle = ts : Bk = size : Tour.TDefinition(6) = d6 : Tour.TDefinition(7) = d7 : PassUboundWheel = wheel
                 End Try
             End Sub)
        Assert.Empty(empty.Distinct())
    End Sub

    ' Runs work with the organization filled in Setup > Organization Info and published (the host keeps it under
    ' the member's UserID); the organization on file is put back after.
    Friend Shared Sub Published(work As Action)
        Dim kept() As Byte = File.ReadAllBytes(GamePath & DataPath & "LocHall.hal")
        Try
            Dim hall As frmHall = Shows(Of frmHall)(Sub() Window().mnuOrgInfo.PerformClick())
            hall.Invoke(Sub()
                            hall.txtInfo(0).Text = "Cue Club" : hall.txtInfo(1).Text = "1 Main St" : hall.txtInfo(2).Text = "Ottawa"
                            hall.txtInfo(5).Text = "613" : hall.txtInfo(6).Text = "555-1234" : hall.txtInfo(8).Text = "td@cueclub.example"
                            hall.cmbCountry.SelectedItem = "Canada" : hall.cmbProvince.SelectedItem = "Ontario"
                        End Sub)
            Assert.Empty(MemTourTests.Run(Sub() MemTourTests.Click(hall.lblPublish)))
            Dim up As frmUpload = OnUI(Function() Application.OpenForms.OfType(Of frmUpload)().First())
            Assert.Equal("Upload Successful", CStr(up.Invoke(Function() up.lblLog.Text)))
            MemTourTests.Run(Sub() MemTourTests.Click(up.labclose))
            CloseIt(hall)
            work()
        Finally
            File.WriteAllBytes(GamePath & DataPath & "LocHall.hal", kept)
            OnUI(Sub()
                     GetHall()
                     GetCurr()
                 End Sub)
        End Try
    End Sub

    ' A player of the database who opted in to texts with his cell (as its form saves him); NoLongerOptedIn deletes him.
    Friend Shared Function OptedIn(nick As String, cell As String, country As String) As Integer
        Return OnUI(Function()
                        Dim r As PlInfo = Nothing
                        FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                        Dim id As Integer = CInt(LOF(41) \ Len(r)) + 1
                        r.NickName = nick : r.FullName = "Texted " & nick : r.Male = True : r.Handicap = 3 : r.AddInfo = "" : r.Last25match = "" : r.Street = ""
                        r.Hnumber = cell : r.Country = country : r.TourAdvise = True
                        FilePut(41, r, id)
                        FileClose(41)
                        ReOpenFiles(True)
                        Return id
                    End Function)
    End Function

    ' Closes the tip a first text shows (a "Did you know"), as its user does.
    Friend Shared Sub CloseTip()
        For Each tip As Form In OnUI(Function() Application.OpenForms.OfType(Of DidYou)().Where(Function(x) x.Visible).Cast(Of Form)().ToList())
            CloseIt(tip)
        Next
    End Sub

    ' Deletes the players OptedIn made, as the player database deletes one.
    Friend Shared Sub NoLongerOptedIn(ParamArray ids() As Integer)
        OnUI(Sub()
                 Dim r As PlInfo = Nothing
                 FileOpen(41, GamePath & DataPath & "player.ipp", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, Len(r))
                 For Each id As Integer In ids
                     FileGet(41, r, id) : r.Used = True : FilePut(41, r, id)
                 Next
                 FileClose(41)
             End Sub)
    End Sub

    <Fact>
    Public Sub OrganizationInfoIsPublished()
        AsMember(Sub() Published(Sub() Assert.True(MyHall.UserLink = MemberUser)))
        Dim page As String = Served("hall/D" & MemberID)
        For Each field As String In {"<th>Username</th><td>" & MemberUser, "<th>Hall</th><td>Cue Club", "<th>Street</th><td>1 Main St", "<th>City</th><td>Ottawa", "<th>State</th><td>Ontario", "<th>Country</th><td>Canada", "<th>Phone</th><td>613-555-1234", "<th>Email</th><td>td@cueclub.example"}
            Assert.Contains(field, page)
        Next
    End Sub

    ' Tool > Advertising: a 234 x 60 JPEG loaded in slot 1, selected for the online space and uploaded.
    <Fact>
    Public Sub BannerIsUploaded()
        Dim ad As String = SqlDataTests.Jpeg("BAN52.jpg", 234, 60)
        AsMember(Sub() Published(Sub()
                                     Dim nb As NewBanner = Shows(Of NewBanner)(Sub() Window().mnuAdvert.PerformClick())
                                     Dim load1 As Button = nb.Invoke(Function() nb.Controls.OfType(Of Button)().First(Function(b) b.Text = "Load" AndAlso CStr(b.Tag) = "1"))
                                     SmallScreensTests.PickFile(nb.OpenFileDialog1, Opens(Sub() nb.Invoke(Sub() load1.PerformClick())), ad)
                                     WaitFor(Function() Trim(Setting.Banner(1)).EndsWith("ING_BAN52.jpg"))
                                     Dim cloud As Label = CType(GetType(NewBanner).GetField("ImaUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(nb), Label())(1)
                                     MemTourTests.Run(Sub() MemTourTests.Click(cloud))
                                     Dim said As List(Of String) = MemTourTests.Run(Sub() MemTourTests.Click(nb.lblBannerUp), "OK")
                                     Assert.Contains("Selected banner #1 ready for upload.", said.Single())
                                     MemTourTests.Run(Sub() MemTourTests.Click(OnUI(Function() Application.OpenForms.OfType(Of frmUpload)().First()).labclose))
                                     CloseIt(nb)
                                 End Sub))
        Assert.Contains("<th>Spare1</th><td>/9j/", Served("banner/D" & MemberID))
    End Sub

    ' Tool > Texting (bulk): the opted-in players with a cell are listed, and the text goes to each of them.
    <Fact>
    Public Sub BulkTextGoesToEachOptedInPlayer()
        AsMember(Sub() Published(Sub()
                                     Dim ids() As Integer = {OptedIn("BulkA", "613-555-0101", "Canada"), OptedIn("BulkB", "775 555 0202", "United States")}
                                     Try
                                         Dim f As SMS = Shows(Of SMS)(Sub() Window().mnuSMS.PerformClick())
                                         Settle(f)
                                         Assert.Equal({"BulkA        *16135550101", "BulkB        *17755550202"}, f.Invoke(Function() f.lstText.CheckedItems.Cast(Of String)().Where(Function(x) x.StartsWith("Bulk")).ToArray()))
                                         f.Invoke(Sub() f.TB2.Text = "League night moved to Friday")
                                         MemTourTests.Run(Sub() MemTourTests.Click(f.labSend))
                                         Assert.Equal("Message out for delivery", CStr(f.Invoke(Function() f.TB2.Text)))
                                         Dim sent As String = Served("sms/sent")
                                         For Each cell As String In {"16135550101", "17755550202"}
                                             Assert.Contains("smstw" & vbTab & MemberID & vbTab & cell & vbTab & "(From " & PubWebName & " / Cue Club)\nLeague night moved to Friday (No-Reply) Text STOP To unsubscribe", sent)
                                         Next
                                         CloseTip()
                                         CloseIt(f)
                                     Finally
                                         NoLongerOptedIn(ids)
                                     End Try
                                 End Sub))
    End Sub

End Class
