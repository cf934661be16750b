<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program's own start (the part of Main before the main window) on a fresh HOME.
<Collection("program")>
Public Class StartupTests
    <Fact>
    Public Sub MainLeavesItsDataAndOpensTheMainWindow()
        Dim window As Pool = Program.Window()
        Assert.True(OnUI(Function() window.Visible))
        Dim data As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "welroto.com", "SeldaTo", "Data")
        Assert.True(File.Exists(Path.Combine(data, "settingpro.rnd")))
        Assert.True(File.Exists(Path.Combine(data, "player.ipp")))
        Assert.True(File.Exists(Path.Combine(data, "IPoolINIT.txt")))
    End Sub
    ' Every item of the main window's menus opens its screen; an item that needs an open
    ' tournament, a round robin or the network answers with a message box (the online ELO backup items with
    ' whatever the server's state calls for). Texting shows only for SMS members.
    <Fact>
    Public Sub EachMenuItemOpensItsScreen()
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 If frmtour IsNot Nothing AndAlso Not frmtour.IsDisposed Then frmtour.Dispose()
                 w.ResetOperatingVariable()
                 w.Present()
             End Sub)
        Dim screens As New Dictionary(Of String, String) From {
            {"mnuTourSetup", "frmMemTour"}, {"mnuOpenTour", "DialogForm"}, {"mnuPrefer", "frmSettings"}, {"mnuOrgInfo", "frmHall"},
            {"mnuRRSettings", "MessageBoxForm"}, {"mnuDataDir", "MessageBoxForm"}, {"mnuPlayerDB", "SQLdata"}, {"mnuFindPlayer", "frmFindPlayer"},
            {"mnuAttend", "frmAttend"}, {"mnuPrint", "frmPrint"}, {"HardCopyReportToolStripMenuItem", "MessageBoxForm"},
            {"mnuWebPub", "frmIFrame"}, {"mnuUpload", "MessageBoxForm"}, {"mnuAdvert", "NewBanner"}, {"mnuTDblog", "frmTDblog"},
            {"mnuPoints", "frmPoints"}, {"mnuHistory", "Form"}, {"mnuCompiler", "compiler"}, {"mnuImport", "FrmInData"},
            {"mnuWheel", "frmWheel"}, {"mnuRoundRobin", "frmRoundRobin"}, {"mnuDoCall", "frmDoCall"},
            {"mnuEloConv", "frmFennerenRating"}, {"mnuEloStanding", "frmELOselect"}, {"mnuBackupElo", ""},
            {"mnuRetrieveElo", ""}, {"mnuEloControl", "frmELOControl"}, {"mnuSMS", "SMS"}, {"mnuHelpTopics", "frmHhelp"},
            {"mnuResetTips", "MessageBoxForm"}, {"mnuWhatsNew", "FargoNews"}, {"mnuContact", "ReachUs"}, {"mnuReview", "frmReview"},
            {"mnuWarning", "frmWarning"}, {"mnuMyMembership", "frmWelcome"}, {"mnuMember", "frmMember"}}
        Dim items As List(Of ToolStripMenuItem) = OnUI(Function() Leaves(w.MainMenu.Items))
        Assert.Equal(screens.Keys.OrderBy(Function(x) x), items.Select(Function(x) x.Name).Where(Function(x) x <> "mnuBil" And x <> "mnuPreDraw").OrderBy(Function(x) x))
        ' Without an SMS membership the Texting item is hidden; a member's click opens it.
        Assert.False(OnUI(Function() w.mnuSMS.Available))
        Dim before As List(Of Form) = Visible()
        Dim tips() As Boolean = CType(Setting.LearnFlag.Clone(), Boolean()), seen() As Boolean = CType(DidYouSee.Clone(), Boolean())
        Try
            For Each it In items.Where(Function(x) screens.ContainsKey(x.Name))
                Dim f As Form = Opens(Sub() it.PerformClick(), 8)
                Assert.True(f IsNot Nothing, it.Name & " opened nothing")
                If screens(it.Name) <> "" Then Assert.Equal(it.Name & ": " & screens(it.Name), it.Name & ": " & f.GetType().Name)
                Clear(before)
            Next
        Finally
            Clear(before)
            OnUI(Sub()
                     Setting.LearnFlag = tips : DidYouSee = seen
                     SaveSettings(False)
                 End Sub)
        End Try
        ' The sport item keeps its check; with no tournament drawn there is no pre-draw copy to return to.
        OnUI(Sub() w.mnuBil.PerformClick())
        Assert.True(OnUI(Function() w.mnuBil.Checked))
        Assert.False(OnUI(Function() w.mnuPreDraw.Enabled))
    End Sub

    ' An update offered at the start (what the start's check leaves when the server has no file for the running
    ' version) and accepted on the splash screen, whose download fails: the start goes on past the splash.
    <Fact>
    Public Sub AFailedUpdateDownloadLetsTheStartGoOn()
        Program.Window()
        Dim f As frmSplash = OnUI(Function() WeldeRa.My.MyProject.Forms.frmSplash), Ended As Boolean = False
        NewUpdate = True
        Try
            Window().BeginInvoke(Sub()
                                     f.Show()
                                     Ended = True
                                 End Sub)
            WaitFor(Function() OnUI(Function() f.labInstallNow.Visible))
            f.BeginInvoke(Sub() MemTourTests.Click(f.labInstallNow))
            Assert.Contains("Unable to download", StatsPrintTests.Answer("OK"))
            WaitFor(Function() Ended, 20)
            Assert.True(Ended)
        Finally
            ' A start still held on the splash is let go the way its user can: "Later".
            If Not Ended Then f.BeginInvoke(Sub() MemTourTests.Click(f.labLater))
            WaitFor(Function() Ended, 20)
            NewUpdate = False
            OnUI(Sub() f.Close())
        End Try
    End Sub

    Private Shared Function Visible() As List(Of Form)
        Return OnUI(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList())
    End Function

    ' Closes the windows that were not there before, newest first; a message box is answered No, Cancel or OK.
    Private Shared Sub Clear(before As List(Of Form))
        For i As Integer = 1 To 10
            Dim f As Form = Visible().LastOrDefault(Function(x) Not before.Contains(x))
            If f Is Nothing Then Exit Sub
            Settle(f)
            ' The setup window asks to save an untitled tournament when it closes: it goes as the other tests leave it.
            If TypeOf f Is frmMemTour Then
                OnUI(Sub()
                         f.Dispose()
                         Window().ResetOperatingVariable()
                         Window().Present()
                     End Sub)
                Continue For
            End If
            Dim b As Button = Nothing
            If f.GetType().Name.Contains("MessageBox") Then b = CType(f.Invoke(Function() f.Controls.OfType(Of Button)().OrderBy(Function(x) Array.IndexOf({"No", "Cancel", "OK"}, x.Text.Replace("&", "")) And &HFF).FirstOrDefault()), Button)
            Try
                If b IsNot Nothing Then f.BeginInvoke(Sub() b.PerformClick()) Else CloseIt(f)
            Catch ex As Exception When TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
            End Try
            WaitFor(Function() f.IsDisposed OrElse Not f.Visible, 3)
        Next
    End Sub

    Private Shared Function Leaves(c As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        Dim l As New List(Of ToolStripMenuItem)
        For Each x In c.OfType(Of ToolStripMenuItem)()
            If x.DropDownItems.Count = 0 Then l.Add(x) Else l.AddRange(Leaves(x.DropDownItems))
        Next
        Return l
    End Function
End Class
