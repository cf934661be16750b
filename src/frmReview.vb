' Lets the user rate the program with one to five stars, write a review and author name, confirm
' consent and optionally attach an image, then sends everything as one email. Load positions the
' form, checks connectivity and fills the version and promotion labels. Star clicks set StarCount.
' Both image loaders put a copy into CropBitmap, and ResizeMe fits it into picPreview.
' lblSubmit_Click validates the inputs in a fixed order and then calls DoSubmit. DoSubmit writes
' and optionally uploads the thumbnail, fires the email and leaves its outcome in GoodSubmit and
' FailedReason. lblSubmitDisabled sits over the submit label whenever submitting must be blocked.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Public Class frmReview
    ''' <summary>
    ''' Set only when a promotion is active, and shown under the version text in lblPD.
    ''' </summary>
    Dim ExpDateStr As String
    ''' <summary>
    ''' Outcome of the last DoSubmit call, which lblSubmit_Click reads right after the call.
    ''' </summary>
    Dim GoodSubmit As Boolean = False
    ''' <summary>
    ''' An empty string means no failure. Otherwise it holds "Upload Failed" or the text FireEmail
    ''' returned.
    ''' </summary>
    Dim FailedReason As String = ""
    ''' <summary>
    ''' Zero means no star was clicked yet, which blocks submission. A click sets it to 1 through 5.
    ''' </summary>
    Dim StarCount As Short = 0
    Private Sub frmReview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Cursor = Cursors.Default
        Application.DoEvents()
        DisposeLater(Me)
    End Sub

    ''' <summary>
    ''' Horizontally centers the form and places it one third of the way down, over frmtour when the
    ''' tour is up and otherwise over the primary area. For example, PrimeHeight 900 and form height
    ''' 300 give Top 200.
    ''' </summary>
    Private Sub frmReview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SQLbase.IsTourUp Then
            Left = frmtour.Left + (frmtour.Width - Me.Width) / 2
            Top = frmtour.Top + (frmtour.Height - Me.Height) / 3

        Else
            Left = (PrimeWidth - Me.Width) / 2
            Top = (PrimeHeight - Me.Height) / 3
        End If
        ' picStarOn is the filled-star overlay, and its width reveals how many stars are lit. A
        ' width of 1 shows none until a click widens it.
        picStarOn.Width = 1
        ' Shares the submit label's spot, so showing it and bringing it to front covers the real
        ' submit label.
        lblSubmitDisabled.Location = lblSubmit.Location
        lblSubmitDisabled.Visible = False
        If Top < 0 Then Top = 0

        Icon = Pool.Icon
        Text = MeText() & " / Thank you for reviewing Seldato!"
        lblPD.Text = MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3))
        ' The connection is probed only when ConnTypeOnline is false. With no connection the
        ' review box is disabled and submit stays covered; otherwise GetParameters runs.
        If Not ConnTypeOnline Then
            If Not IsConnectionAvailable() Then
                txtReview.Text = "Seldato cannot detect a valid Internet connection.  Please close this window, verify and retry."
                txtReview.Enabled = False
                lblSubmitDisabled.Visible = True
                lblSubmitDisabled.BringToFront()
            Else
                GetParameters()
            End If
        End If
        txtHall.Text = Trim(MyHall.Hall)

        ' The literal "none" means no promotion, and any other value is shown as the promotion
        ' text.
        If REVIEWPROMOTION <> "none" Then
            lblPromo.Left = 64
            lblLeft.Visible = False
            lblRight.Visible = False
            labSpecial.Visible = True
            lblPromo.Text = REVIEWPROMOTION


            ' A value of 3400 or less, or exactly 9999, shows "N/A". Any other value is formatted
            ' by MakeDate.
            If LASTADOBE > 3400 And LASTADOBE <> 9999 Then
                ExpDateStr = MakeDate(LASTADOBE, True, False, False)
            Else
                ExpDateStr = "N/A"
            End If

            lblPD.Text += vbCrLf & "Membership" & vbCrLf & "Expiry: " & ExpDateStr
        Else
            lblPromo.Text = "Your feedbacks are most valuable to us and other TDs.  Most suggestions end up in a development roadmap and are either scheduled, immediately implemented, or acted on in some way or another. Not all will make it into the product, but we really enjoy the chance to discuss any idea for improvement, regardless of the scope. Thank you for taking the time to share your experience!"
        End If

        Application.DoEvents()
        Call FadeIn(Me)
        Application.DoEvents()
        txtReview.Focus()
        txtReview.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Hit-tests five 48-pixel bands that start every 50 pixels (0–48, 50–98, 100–148, 150–198,
    ''' 200–248), and each star lights 49 pixels of overlay. For example, e.X = 120 falls in
    ''' 100–148, giving width 147 and 3 stars. Clicks in the gaps, such as e.X = 49 or 99, change
    ''' nothing.
    ''' </summary>
    Private Sub picStarOn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStar.MouseDown, picStarOn.MouseDown
        Label1.Visible = False
        Application.DoEvents()
        If e.X >= 200 And e.X <= 200 + 48 Then
            picStarOn.Width = 245
            StarCount = 5
        ElseIf e.X >= 150 And e.X <= 150 + 48 Then
            picStarOn.Width = 196
            StarCount = 4
        ElseIf e.X >= 100 And e.X <= 100 + 48 Then
            picStarOn.Width = 147
            StarCount = 3
        ElseIf e.X >= 50 And e.X <= 50 + 48 Then
            picStarOn.Width = 98
            StarCount = 2
        ElseIf e.X >= 0 And e.X <= 0 + 48 Then
            StarCount = 1
            picStarOn.Width = 49
        End If


    End Sub

    ''' <summary>
    ''' Everything the user entered goes into the email subject, and the body is only a title. An
    ''' image is written and uploaded only when picPreview is visible, which is how the other
    ''' methods mark an attached image.
    ''' </summary>
    Private Sub DoSubmit()
        Dim MailSubject As String = ""
        FailedReason = ""

        MailSubject = MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & " " & SessionUser & " " & Trim(MyHall.Hall) & " " & "Stars:" & Trim(Str(StarCount)) & IIf(Not picPreview.Visible, " NO IMAGE", " (TN_" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & ".jpg))") & " Review:" & Trim(txtReview.Text) & " (Reviewed by:" & Trim(txtHall.Text) & ")"

        If picPreview.Visible Then
            Dim RF As String
            ' The thumbnail name depends only on the version values, so FileMode.Create replaces
            ' any earlier thumbnail at this path.
            Dim ImgPath As String = GamePath & MediaPath & "TN_" & MAINPOSTFIX & MAINVERSION & Trim(Str(SOFTIDV3)) & ".jpg"
            RF = ImgPath
            Dim Fs As New FileStream(RF, FileMode.Create)
            picPreview.Image.Save(Fs, System.Drawing.Imaging.ImageFormat.Jpeg) : Fs.Close()
            ' The upload is attempted only when FluentUp is set. A failed upload records its
            ' reason, but the email is still sent.
            If FluentUp Then
                If Not FTPSupload(RF, ServerRoot & "/budtestim/", "", Nothing) Then
                    GoodSubmit = False
                    FailedReason = "Upload Failed"
                End If
            End If

        End If

        Dim CRMsg As String

        ' FireEmail signals success with the exact string "SUCCESS". Any other return is taken as
        ' the failure reason.
        CRMsg = FireEmail(MailSubject, "Seldato Review")

        ' Success needs both a good email and no earlier upload failure. An email error overwrites
        ' an upload error message.
        If CRMsg = "SUCCESS" And FailedReason = "" Then
            GoodSubmit = True
        Else
            If CRMsg <> "SUCCESS" Then FailedReason = CRMsg
            GoodSubmit = False

        End If

    End Sub

    ''' <summary>
    ''' The overlay goes up first, and the checks run in order: stars, review text, consent, image,
    ''' then author. Every failed or cancelled path falls through to SubmitDone, which uncovers
    ''' submit again. Only a successful submission exits early and leaves it covered, so the review
    ''' can't be sent twice.
    ''' </summary>
    Private Sub lblSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSubmit.Click
        lblSubmitDisabled.Visible = True
        lblSubmitDisabled.BringToFront()
        If StarCount = 0 Then
            RC = MsgBox("(1-) Please select a number of star for Seldato's rating.", MsgBoxStyle.OkOnly, GameName)
        ElseIf Trim(txtReview.Text) = "" Then
            RC = MsgBox("(2-) Please write a short review to help your fellow Tournament Directors make the right choice. Thank you!.", MsgBoxStyle.OkOnly, GameName)
            txtReview.Focus()
            txtReview.SelectionLength = 0
        ElseIf chkAuth.Checked = False Then
            RC = MsgBox("(3-) Your review and image will most likely be shown online or other digital media.  We need your approval (step 3).  Thank you!.", MsgBoxStyle.OkOnly, GameName)
        Else
            ' Prompts about an image only when none is attached.
            If Not picPreview.Visible Then
                If REVIEWPROMOTION = "none" Then
                    ' When a logo is configured, a Yes loads it through lblLoadCurrent_Click. The
                    ' jump then reuses the next answer in RC, so No cancels. If the logo fails to
                    ' load, submission continues without an image.
                    If Trim(MyHall.HHallLogo) <> "" Then
                        RC = MsgBox("(4-) Attaching an image of your organization or logo makes quite an impact on a review." & vbCrLf & vbCrLf & "Do we have your permission to use your organization logo currently shown at the bottom left of the bracket window?", MsgBoxStyle.YesNo, GameName)
                        If RC = vbYes Then
                            Call lblLoadCurrent_Click(sender, e)
                            RC = MsgBox("Thank you!" & vbCrLf & vbCrLf & "Upload submission?", MsgBoxStyle.YesNo, GameName)
                            GoTo GoAhead
                        End If
                    End If
                    RC = MsgBox("Attaching an image of your organization or logo makes quite an impact on a review.  To select an image, click ""Select Image"" from section 4) on the right." & vbCrLf & vbCrLf & "Continue to submit without image?", MsgBoxStyle.YesNo, GameName)
GoAhead:
                    If RC = vbNo Then
                        GoTo SubmitDone
                    End If
                Else


                    ' Under a promotion, OK submits without an image and Cancel stops.
                    RC = MsgBox("(4-) Submitting an image of your organization or logo makes quite an impact on a review.  Attach an image of your organization Logo, or Pool-Hall (indoor or street-view), and qualify for the current promotion." & vbCrLf & vbCrLf & "No thank you, I prefer to submit my review without an image and forfeit the promotion.", MsgBoxStyle.OkCancel, GameName)
                    If RC = vbCancel Then
                        GoTo SubmitDone
                    End If
                End If

            End If
            ' The placeholder text and a blank name are both rejected. The box turns green only
            ' while the message is open.
            If Trim(txtHall.Text) = "Your Bar/Hall/Club Name" Or Trim(txtHall.Text) = "" Then
                txtHall.BackColor = Color.LimeGreen
                RC = MsgBox("Please identify the author of the review.", MsgBoxStyle.OkOnly, GameName)
                txtHall.BackColor = Color.Gainsboro
                txtHall.Focus()
                Application.DoEvents()
            Else
                DoSubmit()
                frmWait.Dispose()
                Application.DoEvents()
                Cursor = Cursors.Default
                Application.DoEvents()
                If GoodSubmit Then
                    ' The expiry-update message appears only when a promotion is active and an
                    ' image is attached.
                    If REVIEWPROMOTION = "none" Or Not picPreview.Visible Then
                        RC = MsgBox("Thank you for taking the time to review Seldato.  Your comments will help us in our continued effort to provide the most efficient and feature-packed billiard tournament software on the market.", MsgBoxStyle.OkOnly, GameName)
                    Else
                        RC = MsgBox("Thank you for taking the time to review Seldato.  Your comments will help us in our continued effort to provide the most efficient and feature-packed billiard tournament software on the market.  Please allow 48 hours for your review to be revised and your subscription expiry date to be updated." & vbCrLf & vbCrLf & "(You will get a message on startup when the expiry date is updated.)", MsgBoxStyle.OkOnly, GameName)
                    End If
                    ' After success the inputs are locked and the overlay stays, so the form can
                    ' only be closed.
                    txtReview.Enabled = False
                    picStarOn.Enabled = False
                    picStar.Enabled = False
                    chkAuth.Enabled = False
                    lblSelPic.Enabled = False
                    Exit Sub
                Else

                    ' On failure SubmitDone uncovers submit, so the user can retry.
                    RC = MsgBox("Review submission failed. (" & FailedReason & ")." & vbCrLf & vbCrLf & "Please contact us at support@" & PubWebName, MsgBoxStyle.OkOnly, GameName)

                End If
            End If
        End If
SubmitDone:
        lblSubmitDisabled.Visible = False
    End Sub

    ''' <summary>
    ''' Fits CropBitmap inside the current picPreview size, keeping its aspect ratio and never
    ''' enlarging it. For example, a 468x110 image in a 234x110 box gives wr 0.5 and hr 1.0, so it
    ''' is scaled by 0.5 to 234x55. A 100x50 image stays 100x50. The preview is shrunk in place, so
    ''' callers must reset its size first.
    ''' </summary>
    Private Sub ResizeMe()
        Dim ResizedImage As Bitmap
        Dim bm As Bitmap
        Dim Moused As Short = 0

        Try

            Dim wr As Double
            Dim hr As Double
            Dim rr As Double
            wr = picPreview.Width / CropBitmap.Width
            hr = picPreview.Height / CropBitmap.Height

            If wr > hr Then
                If hr > 1 Then
                    picPreview.Width = CropBitmap.Width
                    picPreview.Height = CropBitmap.Height
                Else
                    picPreview.Width = CropBitmap.Width * hr
                    picPreview.Height = CropBitmap.Height * hr
                End If
            Else
                If wr > 1 Then
                    picPreview.Width = CropBitmap.Width
                    picPreview.Height = CropBitmap.Height
                Else
                    picPreview.Width = CropBitmap.Width * wr
                    picPreview.Height = CropBitmap.Height * wr
                End If
            End If

            ' The ratios are recomputed from the rounded control size. Taking the larger one
            ' covers any rounding shortfall, and the crop below trims the excess.
            Dim sw As Double = CDbl(picPreview.Width) / CDbl(CropBitmap.Width)
            Dim sh As Double = CDbl(picPreview.Height) / CDbl(CropBitmap.Height)

            If (sw < sh) Then rr = sh Else rr = sw


            bm = New Bitmap(CropBitmap.Image)
            ResizedImage = New Bitmap(CInt(bm.Width * rr), CInt(bm.Height * rr))
            ' Moused is always 0 here, so the draw fills the resized bitmap exactly.
            Using gr As Graphics = Graphics.FromImage(ResizedImage)
                gr.DrawImage(bm, 0, 0, ResizedImage.Width + Moused, ResizedImage.Height + Moused)
            End Using
            bm.Dispose()


            Dim cropRect As New Rectangle(0, 0, picPreview.Width, picPreview.Height)
            Dim src = ResizedImage
            Dim target As New Bitmap(cropRect.Width, cropRect.Height)
            Using g = Graphics.FromImage(target)
                g.DrawImage(src, New Rectangle(0, 0, cropRect.Width, cropRect.Height),
                                 cropRect,
                                 GraphicsUnit.Pixel)
                src.Dispose()
                Me.picPreview.Image = target
            End Using
            ' A preview taller than Panel1 is moved up so its bottom lines up with Panel1's
            ' bottom. A shorter one lines up with Panel1's top.
            If picPreview.Height <= Panel1.Height Then picPreview.Top = Panel1.Top Else picPreview.Top = Panel1.Top - (picPreview.Height - Panel1.Height)

            ' The author box sits 4 pixels above the preview. It is left-aligned when the preview
            ' is narrower than the default 234-pixel width.
            txtHall.Top = picPreview.Top - txtHall.Height - 4
            If picPreview.Width < 234 Then txtHall.TextAlign = HorizontalAlignment.Left Else txtHall.TextAlign = HorizontalAlignment.Center

            picPreview.Visible = True
        Catch ex As Exception
            picPreview.Visible = False
            picPreview.Image = Nothing
            lblFailedImage.Visible = True
        End Try

    End Sub


    Private Sub lblSelPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelPic.Click
        Dim bm As Bitmap
        Dim fs As FileStream
        lblFailedImage.Visible = False
        picPreview.Visible = False
        picPreview.Image = Nothing
        ' Restores the default 234x110 box that ResizeMe uses as its upper bound, since an earlier
        ' fit may have shrunk it.
        picPreview.Width = 234
        picPreview.Height = 110
        Application.DoEvents()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Filter = "(Image Files)|*.jpeg;*.jpg;*.png;*.bmp;)"
        If OpenFileDialog1.ShowDialog() = vbCancel Then Exit Sub
        If OpenFileDialog1.FileName Is Nothing Then Exit Sub

        fs = New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
        Try
            ' Copying into a new Bitmap lets the file stream close, because a GDI+ bitmap built
            ' from a stream needs that stream to stay open.
            Using tmp As New Bitmap(fs)
                bm = New Bitmap(tmp)
            End Using
            fs.Close()
        Catch ex As Exception
            fs.Close()
            picPreview.Visible = False
            lblFailedImage.Visible = True
            RC = MsgBox("No able to load image.  Please ensure you are selecting a valid image file.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End Try
        CropBitmap.Image = bm
        ResizeMe()

    End Sub

    Private Sub labInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labInfo2.Click
        RC = MsgBox("Your image will be resized to thumbnail prior to uploading.  It will be inserted to the right of your review exactly as shown here.", MsgBoxStyle.OkOnly, GameName)
    End Sub

    Private Sub lblLoadCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLoadCurrent.Click
        ' A blank logo path stops here with instructions on where to set one.
        If Trim(MyHall.HHallLogo) = "" Then

            RC = MsgBox("You do not currently have a selected logo.  See menu ""Setup""-""Organization Info"" to select a logo image.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End If

        Dim FS As FileStream = Nothing
        Try
            FS = New FileStream(Trim(MyHall.HHallLogo), FileMode.Open, FileAccess.Read)
            ' Uses the same copy-then-close pattern as lblSelPic_Click. Any failure leaves the
            ' preview hidden and shows the failure label.
            Using tmp As Image = Bitmap.FromStream(FS)
                CropBitmap.Image = New Bitmap(tmp)
            End Using
            FS.Close()
            ResizeMe()
        Catch ex As Exception
            If FS IsNot Nothing Then FS.Close()
            picPreview.Visible = False
            lblFailedImage.Visible = True
            RC = MsgBox("No able to load your logo.", MsgBoxStyle.OkOnly, GameName)
            Exit Sub
        End Try

    End Sub
End Class
