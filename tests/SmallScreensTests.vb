Imports System.Drawing
Imports System.Reflection
Imports Microsoft.Win32
Imports WeldeRa

' Start-up, membership, organization, banners and the small screens, each opened the way the
' program opens it.
<Collection("program")>
Public Class SmallScreensTests

    ' Clicks a menu item of the main window and returns the window it opens.
    Private Shared Function FromMenu(name As String) As Form
        Dim w As Pool = Program.Window()
        Dim item = CType(GetType(Pool).GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(w), ToolStripMenuItem)
        Dim f As Form = Opens(Sub() item.PerformClick())
        ' What the window's Load fills in is read or changed only once it has loaded.
        If f IsNot Nothing Then Settle(f)
        Return f
    End Function

    ' Runs a private handler of a form (a key or click the user gives) without waiting; returns the window it opens.
    ' Returned tells when it has returned: a window closes only after what it opened has returned.
    Private Shared Returned As Boolean

    Private Shared Function Handle(f As Form, handler As String, sender As Object, e As EventArgs) As Form
        Program.Window()
        Dim m = f.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Returned = False
        Return Opens(Sub()
                         m.Invoke(f, New Object() {sender, e})
                         Returned = True
                     End Sub, 8)
    End Function

    ' Closes a window; Mono may pass over a close while another window still counts as the active dialog, so
    ' the close is asked again until the window has gone.
    Private Shared Sub Shut(f As Form)
        For i As Integer = 1 To 5
            Try
                If f.IsDisposed OrElse Not CBool(f.Invoke(Function() f.Visible)) Then Exit Sub
                CloseIt(f)
            Catch ex As Exception When TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
                Exit Sub
            End Try
            WaitFor(Function() f.IsDisposed OrElse Not f.Visible, 3)
        Next
    End Sub

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Invoke(Function() f.Controls.Find(name, True).First()), T)
    End Function

    Private Shared Function Texts(f As Form) As String
        Return CStr(f.Invoke(Function() String.Join(" | ", AllTexts(f))))
    End Function

    ' The text of a message box (Mono draws it: its form keeps it in a field).
    Private Shared Function MsgText(f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(fld Is Nothing, Texts(f), CStr(fld.GetValue(f)))
    End Function

    ' The message box on screen, if any.
    Private Shared Function MessageBoxShown() As Form
        Try
            Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name.Contains("MessageBox"))
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    Private Shared Function AllTexts(c As Control) As List(Of String)
        Dim l As New List(Of String) From {c.Text}
        For Each x As Control In c.Controls
            l.AddRange(AllTexts(x))
        Next
        Return l
    End Function

    <Fact>
    Public Sub StartShowsTheSplashThatSaysItIsOfflineAndGoesOn()
        Program.Window()
        ' The warning Main's start-up check leaves when offline (the run may have the local servers up, and a
        ' login through frmWelcome.CheckUser clears it).
        Dim was As String = SplashWarning
        SplashWarning = "Connection failed.  Unable to verify for update or start online services."
        Try
            Dim f As Form = Opens(Sub() WeldeRa.My.MyProject.Forms.frmSplash.Show())
            Assert.IsType(Of frmSplash)(f)
            Assert.Contains("Connection failed", Ctl(Of Label)(f, "lblCant").Text)
            Shut(f)
        Finally
            SplashWarning = was
        End Try
    End Sub

    ' A tip shows where its job is (the player form's 8-Ball Average field); "Don't show this anymore" is kept in
    ' the settings file, and Help > Reset all tips brings it back.
    <Fact>
    Public Sub ATipStaysOffOnceTurnedOffUntilTheTipsAreReset()
        Dim flags() As Boolean = CType(Setting.LearnFlag.Clone(), Boolean()), seen() As Boolean = CType(DidYouSee.Clone(), Boolean())
        SQLloading = True
        Dim db = CType(SqlDataTests.OpenDb(), SQLdata)
        WaitFor(Function() Not SQLloading)
        Dim down As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Try
            Dim tip = CType(Handle(db, "txtGRating_MouseDown", db.txtGRating, down), DidYou)
            Assert.Contains("8-Ball Average", CStr(tip.Invoke(Function() tip.lblKnow.Text)))
            tip.Invoke(Sub() tip.CheckBox1.Checked = True)
            tip.Invoke(Sub() tip.butHide.PerformClick())
            Assert.True(Until(Function() tip.IsDisposed), "the tip stays")
            OnUI(Sub() Setting.Initialize())
            OnUI(Sub() GetSettings())
            Assert.True(Setting.LearnFlag(21))
            OnUI(Sub() GetType(SQLdata).GetMethod("txtGRating_MouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(db, New Object() {db.txtGRating, down}))
            Assert.False(TipOn)

            Dim note As Form = FromMenu("mnuResetTips")
            Assert.Contains("All tips will show again", MsgText(note))
            Shut(note)
            Assert.False(Setting.LearnFlag(21))
            tip = CType(Handle(db, "txtGRating_MouseDown", db.txtGRating, down), DidYou)
            Assert.NotNull(tip)
            Shut(tip)
            Assert.False(TipOn)
        Finally
            Shut(db)
            OnUI(Sub()
                     Setting.LearnFlag = flags
                     Array.Copy(seen, DidYouSee, seen.Length)
                     SaveSettings(False)
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub WrongMembershipCodesAreRefused()
        Program.Window()
        Dim before As String = CStr(Registry.CurrentUser.OpenSubKey("Software\EPYIP").GetValue("mexpiry"))
        Dim f As Form = FromMenu("mnuMyMembership")
        Assert.IsType(Of frmWelcome)(f)
        ' Its Load (visible already under Mono) ends by focusing the user name.
        Dim user = Ctl(Of TextBox)(f, "txtUser")
        WaitFor(Function() CBool(f.Invoke(Function() user.Focused)))
        Dim code = Ctl(Of TextBox)(f, "txtCodeEntry")
        For Each wrong In {"R123456", "V123456", "V1234567890"}
            f.Invoke(Sub() code.Text = wrong)
            Dim note As Form = Handle(f, "txtCodeEntry_KeyPress", code, New KeyPressEventArgs(ChrW(13)))
            Assert.Contains("code", MsgText(note))
            Shut(note)
            Assert.True(Until(Function() Returned), "the note stays")
        Next
        Shut(f)
        Dim m As Form = FromMenu("mnuMember")
        Assert.IsType(Of frmMember)(m)
        Dim code2 = Ctl(Of TextBox)(m, "txtCodeEntry")
        m.Invoke(Sub() code2.Text = "V1234567890")
        Assert.Null(Handle(m, "txtCodeEntry_KeyPress", code2, New KeyPressEventArgs(ChrW(13))))
        Assert.Equal("Wrong code", Ctl(Of Label)(m, "lblCodeMess").Text)
        Shut(m)
        Assert.Equal(before, CStr(Registry.CurrentUser.OpenSubKey("Software\EPYIP").GetValue("mexpiry")))
        Assert.False(UserFileLogged)
    End Sub

    <Fact>
    Public Sub EachSmallScreenOpensFromItsMenu()
        For Each m In {"mnuWhatsNew", "mnuContact", "mnuReview", "mnuWarning", "mnuHelpTopics", "mnuImport"}
            Dim f As Form = FromMenu(m)
            Assert.True(f IsNot Nothing, m & " opened nothing")
            ' Closed only once its Load has run (frmReview's Load checks the connection).
            Settle(f)
            Shut(f)
            Thread.Sleep(300)
        Next
    End Sub
    <Fact>
    Public Sub ContactUsSaysWhereToWriteWhenNoMailProgramOpens()
        Dim f As Form = FromMenu("mnuContact")
        Assert.IsType(Of ReachUs)(f)
        Dim note As Form = Handle(f, "lLinkD_Click", Ctl(Of Label)(f, "lblLink3"), EventArgs.Empty)
        Assert.Contains("support@helpdesk.example", MsgText(note))
        Shut(note)
        Assert.True(Until(Function() Returned), "the note stays")
        Shut(f)
    End Sub

    ' Picks a file in the open-file dialog that dialogForm shows for dialog.
    Friend Shared Sub PickFile(dialog As System.Windows.Forms.FileDialog, dialogForm As Form, file As String)
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim box = CType(GetType(System.Windows.Forms.FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), Control)
        Dim ok = CType(GetType(System.Windows.Forms.FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button)
        dialogForm.Invoke(Sub()
                              box.Text = file
                              ok.PerformClick()
                          End Sub)
    End Sub

    Private Shared Function Until(test As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(10)
        Do Until test() OrElse Now > limit
            Thread.Sleep(100)
        Loop
        Return test()
    End Function

    <Fact>
    Public Sub OrganizationInfoWithCountryAndLogoIsKept()
        Dim logo As String = Path.Combine(Path.GetTempPath(), "smalltest_logo.bmp")
        Using b As New Bitmap(120, 40)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.Orange)
            End Using
            b.Save(logo, Imaging.ImageFormat.Bmp)
        End Using
        Dim hall = CType(FromMenu("mnuOrgInfo"), frmHall)
        hall.Invoke(Sub()
                        hall.txtInfo(0).Text = "Joe & Sons Billiards"
                        hall.txtInfo(1).Text = "12 Main St"
                        hall.txtInfo(2).Text = "Ottawa"
                        hall.txtInfo(5).Text = "613"
                        hall.txtInfo(6).Text = "555-1234"
                        hall.cmbCountry.SelectedItem = "Canada"
                        hall.cmbProvince.SelectedItem = "Ontario"
                    End Sub)
        Assert.NotNull(hall.Invoke(Function() hall.picFlag.Image))
        Dim dialogForm As Form = Handle(hall, "ImaHallLogo_Click", hall.imaHallLogo, EventArgs.Empty)
        PickFile(hall.OpenFileDialog1, dialogForm, logo)
        Assert.True(Until(Function() Trim(MyHall.HHallLogo).EndsWith("halllogo.jpg")), dialogForm?.GetType().FullName & " " & MyHall.HHallLogo)
        Assert.True(Until(Function() Returned), "the file dialog stays")
        Shut(hall)
        Assert.Equal("Joe and Sons Billiards", OnUI(Function() Program.Window().lblHID0.Text))

        ' What the next start reads: the record in LocHall.hal, and the screen filled from it.
        OnUI(Sub()
                 MyHall.Initialize()
                 GetHall()
             End Sub)
        Assert.Equal("Joe and Sons Billiards", Trim(MyHall.Hall))
        Assert.Equal("Canada", Trim(MyHall.Hcountry))
        Assert.Equal("Ontario", Trim(MyHall.HState))
        Assert.True(File.Exists(Trim(MyHall.HHallLogo)))
    End Sub

    ' Organization Info opened again and again lists each country and each state once.
    <Fact>
    Public Sub OrganizationInfoListsEachCountryAndStateOnce()
        For i As Integer = 1 To 3
            Dim hall = CType(FromMenu("mnuOrgInfo"), frmHall)
            Try
                For Each c As ComboBox In {hall.cmbCountry, hall.cmbState}
                    Dim items As List(Of String) = hall.Invoke(Function() c.Items.Cast(Of String)().ToList())
                    Assert.Equal(items.Count, items.Distinct().Count())
                Next
            Finally
                Shut(hall)
            End Try
        Next
    End Sub

    <Fact>
    Public Sub AnEmptyHallNameIsSavedEmpty()
        Dim hall = CType(FromMenu("mnuOrgInfo"), frmHall)
        hall.Invoke(Sub() hall.txtInfo(0).Text = "   ")
        Shut(hall)
        Assert.Equal("", OnUI(Function() Program.Window().lblHID0.Text))
        OnUI(Sub()
                 MyHall.Initialize()
                 GetHall()
             End Sub)
        Assert.Equal("", Trim(MyHall.Hall))
    End Sub
    Private Shared Function Picture(name As String, c As Color, w As Integer, h As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), name)
        Using b As New Bitmap(w, h)
            Using g = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            b.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub ABannerAndASponsorForTableOneAreMadeAndKept()
        Dim ad As String = Picture("smalltest_banner.bmp", Color.Blue, 234, 60)
        Dim nb = CType(FromMenu("mnuAdvert"), NewBanner)
        Dim load1 = CType(nb.Invoke(Function() nb.Controls.OfType(Of Button)().First(Function(b) b.Text = "Load" AndAlso CStr(b.Tag) = "1")), Button)
        PickFile(nb.OpenFileDialog1, Opens(Sub() nb.Invoke(Sub() load1.PerformClick())), ad)
        Assert.True(Until(Function() Trim(Setting.Banner(1)).EndsWith("ING_smalltest_banner.jpg")), Setting.Banner(1))
        Assert.True(File.Exists(Trim(Setting.Banner(1))))
        Assert.NotNull(OnUI(Function() Program.Window().ImaPreLoad(1).Image))

        ' The sponsor screen opens modally over the banner screen, which closes only after it has returned.
        Dim back As Boolean = False
        Dim click = GetType(NewBanner).GetMethod("labSponsor_Click", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim sp = CType(Opens(Sub()
                                 click.Invoke(nb, New Object() {nb.labSponsor, EventArgs.Empty})
                                 back = True
                             End Sub), frmSponsor)
        sp.Invoke(Sub() sp.txtName.Text = "Acme Cues")
        WaitFor(Function() CBool(sp.Invoke(Function() sp.butApply.Enabled)))
        sp.Invoke(Sub() sp.butApply.PerformClick())
        WaitFor(Function() OnUI(Function() Program.Window().lblName(1).Text) = "Acme Cues")
        Assert.Equal("Acme Cues", OnUI(Function() Program.Window().lblName(1).Text))
        Shut(sp)
        Assert.True(Until(Function() back), "the sponsor screen stays open")
        Shut(nb)
        ' Kept: the banner in the settings file, the sponsor in IPSponsors.sps.
        OnUI(Sub()
                 Setting.Initialize()
                 GetSettings()
                 SponsorSet.Initialize()
                 GetSponsorSet()
             End Sub)
        Assert.EndsWith("ING_smalltest_banner.jpg", Trim(Setting.Banner(1)))
        Assert.Equal("Acme Cues", Trim(SponsorSet.TableName(Val(Newset.SponsorName(1)), 1)))
    End Sub
    <Fact>
    Public Sub TheBannerTestRunsOnWithTheFirstSlotEmpty()
        Dim was() As String = OnUI(Function() CType(Setting.Banner.Clone(), String()))
        OnUI(Sub()
                 Array.Clear(Setting.Banner, 0, Setting.Banner.Length)
                 Setting.Banner(2) = Picture("smalltest_banner2.bmp", Color.Red, 234, 60)
                 Setting.Banner(3) = Picture("smalltest_banner3.bmp", Color.Green, 234, 60)
             End Sub)
        Dim nb = CType(FromMenu("mnuAdvert"), NewBanner)
        nb.Invoke(Sub() nb.cmdRun.PerformClick())
        ' The second tick comes after the last banner.
        Thread.Sleep(CInt(nb.Invoke(Function() nb.Timer1.Interval)) * 5 \ 2)
        Dim answered As Boolean = False
        nb.BeginInvoke(Sub() answered = True)
        WaitFor(Function() answered, 10)
        Assert.True(answered, "the banner test holds the window")
        nb.Invoke(Sub() nb.cmdRun.PerformClick())
        Shut(nb)
        Setting.Banner = was
    End Sub
    <Fact>
    Public Sub TheIFrameScreenMakesTheListLinkAndRefusesTheScriptWithoutMembership()
        Dim f As Form = FromMenu("mnuWebPub")
        Assert.IsType(Of frmIFrame)(f)
        Dim prompt = Ctl(Of TextBox)(f, "txtListPrompt")
        f.Invoke(Sub() prompt.Text = "Our events")
        Dim link As String = Ctl(Of TextBox)(f, "txtListLink").Text
        Assert.Contains("letsroll?member=" & SessionUser, link)
        Assert.EndsWith(">Our events</a>", link)
        Dim welcome As Form = Handle(f, "butLink_Click", Nothing, EventArgs.Empty)
        Assert.IsType(Of frmWelcome)(welcome)
        Dim user = Ctl(Of TextBox)(welcome, "txtUser")
        WaitFor(Function() CBool(welcome.Invoke(Function() user.Focused)))
        Shut(welcome)
        Dim refused As Form = Nothing
        Assert.True(Until(Function()
                              refused = MessageBoxShown()
                              Return refused IsNot Nothing
                          End Function))
        Assert.Contains("Membership not validated", MsgText(refused))
        Shut(refused)
        Assert.True(Until(Function() Returned), "the note stays")
        Assert.Equal("", Ctl(Of TextBox)(f, "txtLink").Text)
        Shut(f)
    End Sub

    ' Runs a handler of the crop screen on its thread.
    Private Shared Sub CropDo(crop As frmImage, handler As String, e As EventArgs)
        Dim m = GetType(frmImage).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic)
        crop.Invoke(Sub() m.Invoke(crop, New Object() {crop.imaPic, e}))
    End Sub

    ' The crop screen as the player form opens it on the photo it holds; done tells when it has closed.
    Private Shared Function OpenCrop(db As SQLdata, photo As String, done As Action) As frmImage
        OnUI(Sub()
                 db.CropBitmap.Image = New Bitmap(photo)
                 WeldeRa.My.MyProject.Forms.frmImage.lblZoomPerc.Text = ""
             End Sub)
        Dim crop = CType(Opens(Sub()
                                   WeldeRa.My.MyProject.Forms.frmImage.ShowDialog()
                                   done()
                               End Sub), frmImage)
        ' Its Load ends by showing the zoom.
        WaitFor(Function() CStr(crop.Invoke(Function() crop.lblZoomPerc.Text)) = "100%")
        Return crop
    End Function

    <Fact>
    Public Sub APlayerPhotoIsCroppedTo90By120()
        ' The player form's Load ends by clearing SQLloading.
        SQLloading = True
        Dim db = CType(SqlDataTests.OpenDb(), SQLdata)
        WaitFor(Function() Not SQLloading)
        ' Without membership the player form refuses the crop.

        Dim back As Integer = 0
        Dim crop = OpenCrop(db, Picture("smalltest_photo.bmp", Color.Green, 1000, 600), Sub() back += 1)
        CropDo(crop, "ImaPic_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
        CropDo(crop, "ImaPic_MouseMove", New MouseEventArgs(MouseButtons.Left, 1, 280, 280, 0))
        CropDo(crop, "ImaPic_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 280, 280, 0))
        ' Zoomed out to 80 % the whole photo fits the 800 x 480 view, and it can be zoomed back in.
        Dim shown = crop.Invoke(Function() crop.PicPreview.Image)
        CropDo(crop, "lblZoomOut_Click", EventArgs.Empty)
        Assert.True(CBool(crop.Invoke(Function() crop.lblZoomIn.Enabled)), "no zoom back in")
        ' A click without a drag leaves the preview as it was.
        CropDo(crop, "ImaPic_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 300, 300, 0))
        CropDo(crop, "ImaPic_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 300, 300, 0))
        Assert.Same(shown, crop.Invoke(Function() crop.PicPreview.Image))
        ' A drag past the top-left or the bottom-right edge crops the photo's part alone (a square: its preview
        ' is 90 wide, with no empty strip).
        For Each drag As Integer() In {({100, 100, -50, -200}), ({750, 430, 900, 560})}
            CropDo(crop, "ImaPic_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, drag(0), drag(1), 0))
            CropDo(crop, "ImaPic_MouseMove", New MouseEventArgs(MouseButtons.Left, 1, drag(2), drag(3), 0))
            CropDo(crop, "ImaPic_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, drag(2), drag(3), 0))
            Assert.Equal(Color.Green.ToArgb(), CInt(crop.Invoke(Function() CType(crop.PicPreview.Image, Bitmap).GetPixel(85, 45).ToArgb())))
        Next
        CropDo(crop, "lblDone_Click", EventArgs.Empty)
        Assert.True(Until(Function() back = 1), "the crop screen stays open")
        Assert.True(db.PicUp, "no new photo")
        Assert.Equal(New Size(90, 120), OnUI(Function() db.picPLay.Image.Size))

        ' The next crop starts on the next photo.
        crop = OpenCrop(db, Picture("smalltest_photo2.bmp", Color.Red, 200, 150), Sub() back += 1)
        Assert.Equal(Color.Red.ToArgb(), CInt(crop.Invoke(Function() CType(crop.imaPic.Image, Bitmap).GetPixel(5, 5).ToArgb())))
        CropDo(crop, "lblcancel_Click", EventArgs.Empty)
        Assert.True(Until(Function() back = 2), "the crop screen stays open")
        ' The player form closes (asking first if a record holds unsaved changes).
        db.BeginInvoke(Sub() db.Close())
        Until(Function() MessageBoxShown() IsNot Nothing OrElse Not OnUI(Function() db.Visible))
        Dim ask As Form = MessageBoxShown()
        If ask IsNot Nothing Then ask.Invoke(Sub() ask.Controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Yes")).PerformClick())
        ' The next test's window opens once the player form's dialog has ended, not inside its ending loop.
        Assert.True(Until(Function() Not OnUI(Function() db.Visible OrElse db.Modal)), "the player form stays")
    End Sub
    <Fact>
    Public Sub TheTDEventSummaryIsKeptWithTheEvent()
        Dim before As String = Tour.Torganisation
        Dim f As Form = FromMenu("mnuTDblog")
        Dim blog = Ctl(Of TextBox)(f, "txtBlog")
        ' Its Load fades it in (visible already under Mono) and ends by focusing the summary.
        WaitFor(Function() CBool(f.Invoke(Function() blog.Focused)))
        f.Invoke(Sub() blog.Text = "Doors open at 7pm")
        Shut(f)
        Assert.Equal("Doors open at 7pm", Trim(Mid(Tour.Torganisation, 31)))
        f = FromMenu("mnuTDblog")
        blog = Ctl(Of TextBox)(f, "txtBlog")
        WaitFor(Function() CBool(f.Invoke(Function() blog.Focused)))
        Assert.Equal("Doors open at 7pm", CStr(f.Invoke(Function() blog.Text)))
        Shut(f)
        Tour.Torganisation = before
    End Sub

    ' Tool > Upload Tournament makes the event's pages (bracket, results, roster) and sends them; the
    ' host refuses an event until the organization is published, which needs membership.
    <Fact>
    Public Sub UploadMakesTheEventPagesAndTheHostAsksForTheOrganizationFirst()
        Dim w As Pool = Program.Window()
        OnUI(Sub()
                 w.NewTour()
                 Tour.Tname = "UpCup" : Tour.TourName = "UpCup" : Tour.Tsingle = 1 : Tour.TGameType = 1
                 Tour.TourFullPath = Path.Combine(Path.GetTempPath(), "UpCup.tmn")
                 For k As Short = 1 To 8
                     Tour.TPlayName(k) = "P" & k : Tour.TPlayFullName(k) = "Player " & k : Tour.Tsex(k) = 1
                 Next
             End Sub)
        Assert.Empty(MemTourTests.Run(Sub() w.mnuUpload.PerformClick()))
        Dim up = OnUI(Function() Application.OpenForms.OfType(Of frmUpload)().First())
        Assert.StartsWith("You must first upload your Organization Information", CStr(up.Invoke(Function() up.lblLog.Text)))
        Assert.Equal("UpCup", myNameValueCollection("Tour"))
        Assert.Equal("Format: 9 Ball / Single elimination", myNameValueCollection("Format"))
        Assert.Equal(String.Concat(Enumerable.Range(1, 8).Select(Function(k) ("P" & k).PadRight(12) & "F")), myNameValueCollection("Bracket"))
        Assert.Contains("TOURNAMENT NOT STARTED YET", myNameValueCollection("Matches"))
        Assert.StartsWith(Format(Now, "dd/yyyy"), Mid(myNameValueCollection("Udate"), InStr(myNameValueCollection("Udate"), " ") + 1))
        Assert.StartsWith("  8<TABLE", myNameValueCollection("Roster"))
        ' The first upload failed: the event keeps its ID marked as not uploaded.
        Assert.EndsWith("_NU", Tour.Tid)
        MemTourTests.Run(Sub() MemTourTests.Click(up.labclose))
        Assert.True(Until(Function() up.IsDisposed), "the upload window stays")
        OnUI(Sub() w.ResetOperatingVariable())
    End Sub
End Class
