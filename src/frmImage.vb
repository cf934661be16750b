' Lets the user drag a rectangle over a picture, shown at a chosen zoom and contrast, and previews
' that area as a small cropped thumbnail. On load the picture in SQLbase.CropBitmap is copied into
' imaPic, and SetImaPic sizes the holder PicIma and the scroll bars inside the viewport PicMain.
' Mouse down, move and up on imaPic record and draw the selection in imaPic's own pixels. Mouse up
' runs UpdatePreview, which copies that area into tempBitmap, and then ResizeMe, which fits
' tempBitmap to PicPreview and keeps its top-left 90×120 pixels. Zoom and contrast buttons rebuild
' imaPic's picture from SQLbase.CropBitmap through ZoomMe each time, so their effects never pile
' up; Done hands the preview back to SQLbase.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Math

Public Class frmImage
    ''' <summary>
    ''' ZoomPerc is a scale factor (1 = 100%) moved in steps of 0.2; ZoomWidth and ZoomHeight are
    ''' the scaled source size ZoomMe computes from it.
    ''' </summary>
    Dim ZoomPerc As Double = 1, ZoomWidth As Double, ZoomHeight As Double
    Dim HScrollPerc As Double, myContrast As Single = 1.0F
    ''' <summary>
    ''' cropX/cropY hold the mouse-down point, CropXT/CropYT the normalised top-left of the
    ''' selection; GotChanged becomes True once a preview has been built and decides what Done does.
    ''' </summary>
    Dim CropXT, CropYT As Integer, MaxW As Int16 = 1024, MaxH As Int16 = 600, cropX As Integer, GotChanged As Boolean
    ''' <summary>
    ''' UpdateBtnStat keeps SQLbase.btnUpdate's enabled state from load, so Cancel, or Done without
    ''' a selection, can put it back after UpdatePreview has enabled it.
    ''' </summary>
    Dim cropY, cropWidth As Integer, Zoomer, UpdateBtnStat As Boolean, cropHeight As Integer
    Dim tmppoint As Point
    Dim tempBitmap As Bitmap
    Public cropPen As Pen, cropPenSize As Integer = 2, cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public cropPenColor As Color = Color.Red
    Dim tempCnt As Boolean
    ''' <summary>
    ''' Scratch bitmaps shared by ResizeMe and ZoomMe; each call replaces both.
    ''' </summary>
    Private bm_dest, bm_source As Bitmap
    ''' <summary>
    ''' i is added to the drawn width and height in ResizeMe and ZoomMe; at 0 the image is drawn
    ''' exactly at the destination size.
    ''' </summary>
    Dim i As Short = 0
    ''' <summary>
    ''' Scales the selection by the smaller of the two PicPreview/tempBitmap ratios, so the whole
    ''' area fits with its aspect ratio kept, then keeps the top-left 90×120 pixels. If PicPreview
    ''' is 90×120 and the selection 180×180: ratios 0.5 and 0.667, so nPercent 0.5 and bm_dest
    ''' 90×90; the 90×120 crop leaves its bottom 30 rows blank.
    ''' </summary>
    Private Sub ResizeMe()
        Try
            Dim nPercent As Double, nPercentW As Double, nPercentH As Double

            ' Any failure, such as tempBitmap still being Nothing, is swallowed by the Catch, and
            ' the preview stays as it was.
            nPercentW = PicPreview.Width / tempBitmap.Width
            nPercentH = PicPreview.Height / tempBitmap.Height

            If nPercentH < nPercentW Then
                nPercent = nPercentH
            Else
                nPercent = nPercentW
            End If

            bm_source = New Bitmap(tempBitmap)
            bm_dest = New Bitmap(CInt(bm_source.Width * nPercent), CInt(bm_source.Height * nPercent))

            Using gr_dest As Graphics = Graphics.FromImage(bm_dest)
                gr_dest.DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            End Using

            Dim cropRect As New Rectangle(0, 0, 90, 120)
            Dim src As Bitmap = bm_dest

            Dim target As New Bitmap(cropRect.Width, cropRect.Height)

            Using g As Graphics = Graphics.FromImage(target)
                g.DrawImage(src, New Rectangle(0, 0, cropRect.Width, cropRect.Height),
                                 cropRect,
                                 GraphicsUnit.Pixel)
                ' src is bm_dest, so this frees the scaled bitmap once target holds its copy;
                ' bm_dest is not usable again until ZoomMe or ResizeMe replaces it.
                src.Dispose()
                PicPreview.Image = target
                tempCnt = True
            End Using

        Catch ex As Exception
        End Try
    End Sub
    Private Sub ImaPic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imaPic.MouseDown
        Try
            ' The rectangle is drawn with CreateGraphics and is not kept, so refreshing wipes the
            ' previous selection.
            imaPic.Refresh()
            cropWidth = 0  ' a click gets no crop size until the mouse is dragged

            If e.Button = Windows.Forms.MouseButtons.Left Then

                cropX = e.X  ' store initial X position of the crop rect
                cropY = e.Y  ' store initial Y position of the crop rect
                ' A new pen is made on each left press, and its dash style is always DashDotDot,
                ' whatever cropDashStyle holds.
                cropPen = New Pen(cropPenColor, cropPenSize)
                cropPen.DashStyle = Drawing2D.DashStyle.DashDotDot
                Me.Cursor = Cursors.Cross
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only while the left button is held over a loaded picture, redrawing the selection from
    ''' the anchor to the pointer.
    ''' </summary>
    Private Sub ImaPic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imaPic.MouseMove
        Try
            If imaPic.Image Is Nothing Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                imaPic.Refresh()
                ' ' draw the resizing rectangle from the top-left point
                ' ' assuming that the end-point is the bottom-right corner
                ' ' store the size.  Need these to determine the top-left 
                ' ' point when the mouse is moved in an upward and/or left
                ' ' direction.

                cropWidth = Abs(e.X - cropX)
                cropHeight = Abs(e.Y - cropY)

                ' For X position (top down):  if the current mouse X position is less than 
                ' the initial mouse X position then the CropX data must be redefined
                ' If changed then the advantage is that regardless of where the first
                ' click is made (TopDown or BottomUp) the CropX end-point is always
                ' placed in the Top Left corner of the rectangle
                If e.X < cropX Then
                    ' Example: press at (100,80), drag to (40,50): cropWidth 60, cropHeight 30, so
                    ' CropXT = 40 and, below, CropYT = 50.
                    CropXT = cropX - cropWidth
                Else
                    CropXT = cropX
                End If
                ' For Y position (bottom up):  if the current mouse Y position is less than 
                ' the initial mouse Y position then CropY data must be redefined
                ' If changed then the advantage is that regardless of where the first
                ' click is made (TopDown or BottomUp) the CropY end-point is always
                ' placed in the Top Left corner of the rectangle
                If e.Y < cropY Then
                    CropYT = cropY - cropHeight
                Else
                    CropYT = cropY
                End If

                ' more safety controls to ensure the rectangle is not 
                ' started or ended outside the Image Area: the part outside is cut off
                If CropXT < 0 Then cropWidth += CropXT : CropXT = 0
                If CropYT < 0 Then cropHeight += CropYT : CropYT = 0
                ' With the left and top checks above, the rectangle is cut to imaPic: dragging to
                ' X = -20 from X = 100 gives width 120 at -20, cut to width 100 at 0; CropXT 700
                ' with width 200 on an 800-wide imaPic becomes width 100.
                If CropXT + cropWidth > imaPic.Width Then cropWidth = imaPic.Width - CropXT
                If CropYT + cropHeight > imaPic.Height Then cropHeight = imaPic.Height - CropYT

                ' Drawn straight onto the control, so the Refresh at the start of each move is
                ' what erases the last frame.
                imaPic.CreateGraphics.DrawRectangle(cropPen, CropXT, CropYT, cropWidth, cropHeight)

            End If
        Catch ex As Exception
            If Err.Number = 5 Then Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selected area of imaPic into tempBitmap, marks the form changed, then lets
    ''' ResizeMe turn it into the final preview.
    ''' </summary>
    Private Sub UpdatePreview()
        Try
            Me.Cursor = Cursors.Default

            Try

                Label1.Visible = False
                Label3.Visible = False

                ' Exit Sub inside the Try leaves the whole method, so ResizeMe is skipped when the
                ' mouse was clicked without dragging.
                If cropWidth < 1 Then Exit Sub
                'crop the image to control the preview
                Dim cropRect As New Rectangle(CropXT, CropYT, cropWidth, cropHeight)
                ' Redrawing the image at imaPic's size makes the selection, taken in control
                ' pixels, index this bitmap directly.
                Dim src As New Bitmap(imaPic.Image, imaPic.Width, imaPic.Height)

                tempBitmap = New Bitmap(cropWidth, cropHeight)

                Using g As Graphics = Graphics.FromImage(tempBitmap)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    ' Copies only the cropRect part of src to the top-left of tempBitmap, at 1:1
                    ' size.
                    g.DrawImage(src, 0, 0, cropRect, GraphicsUnit.Pixel)
                    PicPreview.Image = tempBitmap
                    SQLbase.btnUpdate.Enabled = True
                    lblDone.Enabled = True
                    GotChanged = True
                End Using

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
        ' Runs after either Try finishes without Exit Sub, replacing the full-size crop in
        ' PicPreview with the fitted 90×120 one.
        ResizeMe()
    End Sub
    Private Sub ImaPic_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imaPic.MouseUp
        UpdatePreview()
    End Sub
    ''' <summary>
    ''' Each RGB channel (0 to 1) is scaled by contrast and shifted by (1 - contrast)/2, so mid-grey
    ''' stays at 0.5; alpha is untouched. With contrast 1.5 the offset is -0.25: 0.8 becomes 0.95
    ''' and 0.2 becomes 0.05; results beyond 0 to 1 are clamped by GDI+.
    ''' </summary>
    Public Function AdjustContrast(originalImage As Image, contrast As Single) As Bitmap
        Dim adjustedImage As New Bitmap(originalImage.Width, originalImage.Height)

        Using g As Graphics = Graphics.FromImage(adjustedImage)
            Dim ia As New ImageAttributes()

            ' Adjust the contrast by modifying the brightness values of the color matrix
            Dim brightnessOffset As Single = (1.0F - contrast) / 2.0F
            Dim colorMatrix As New ColorMatrix(New Single()() {
            New Single() {contrast, 0, 0, 0, 0},
            New Single() {0, contrast, 0, 0, 0},
            New Single() {0, 0, contrast, 0, 0},
            New Single() {0, 0, 0, 1, 0},
            New Single() {brightnessOffset, brightnessOffset, brightnessOffset, 0, 1}
        })
            ia.SetColorMatrix(colorMatrix)

            Dim destRect As New Rectangle(0, 0, originalImage.Width, originalImage.Height)
            g.DrawImage(originalImage, destRect, 0, 0, originalImage.Width, originalImage.Height, GraphicsUnit.Pixel, ia)
        End Using

        Return adjustedImage
    End Function
    ''' <summary>
    ''' Rebuilds imaPic's picture from SQLbase.CropBitmap at ZoomPerc with the current contrast;
    ''' SkipSetIma is True for contrast changes, which keep the size, so layout and scroll positions
    ''' are left as they are.
    ''' </summary>
    Private Sub ZoomMe(Optional SkipSetIma As Boolean = False)
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            If Not SkipSetIma Then imaPic.Visible = False

            ZoomWidth = SQLbase.CropBitmap.Image.Width * ZoomPerc
            ZoomHeight = SQLbase.CropBitmap.Image.Height * ZoomPerc
            Dim nPercent As Double, nPercentW As Double, nPercentH As Double

            ' Both ratios work out to ZoomPerc, so nPercent is ZoomPerc; a 1000×750 source at 0.6
            ' becomes 600×450.
            nPercentW = ZoomWidth / SQLbase.CropBitmap.Image.Width
            nPercentH = ZoomHeight / SQLbase.CropBitmap.Image.Height

            If nPercentW = nPercentH Then
                nPercent = nPercentW
            ElseIf nPercentW < nPercentH Then
                nPercent = nPercentW
            Else
                nPercent = nPercentH
            End If
            bm_source = New Bitmap(SQLbase.CropBitmap.Image)
            bm_dest = New Bitmap(CInt(bm_source.Width * nPercent), CInt(bm_source.Height * nPercent))

            Graphics.FromImage(bm_dest).DrawImage(bm_source, 0, 0, bm_dest.Width + i, bm_dest.Height + i)
            imaPic.Image = bm_dest
            imaPic.Image = AdjustContrast(bm_dest, myContrast)

            If Not SkipSetIma Then SetImaPic()
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        Catch ex As Exception
            RC = MsgBox(ex.ToString, MsgBoxStyle.OkOnly, GameName)
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub
    ''' <summary>
    ''' Sizes imaPic and PicIma to the picture, then centres it in PicMain on each axis where it
    ''' fits, or enables that axis's scroll bar where it does not.
    ''' </summary>
    Private Sub SetImaPic()
        imaPic.Refresh()
        imaPic.Visible = False
        Application.DoEvents()

        imaPic.Size = imaPic.Image.Size
        PicIma.Width = imaPic.Width
        PicIma.Height = imaPic.Height

        If PicIma.Width <= PicMain.Width Then
            HScroll1.Enabled = False
            ' Example: a 600-wide picture in an 800-wide PicMain sits at Left 100.
            PicIma.Left = (PicMain.Width - PicIma.Width) / 2
        Else
            HScroll1.Enabled = True
            PicIma.Left = 0
        End If
        If PicIma.Height <= PicMain.Height Then
            VScroll1.Enabled = False
            PicIma.Top = (PicMain.Height - PicIma.Height) / 2
        Else
            VScroll1.Enabled = True
            PicIma.Top = 0
        End If

        Application.DoEvents()

        If HScroll1.Enabled Then
            HScroll1.Minimum = 0
            HScroll1.Maximum = PicIma.Width - PicMain.Width
            ' Setting Value fires ValueChanged, which moves PicIma to -Value; an 1200-wide picture
            ' in 800 gets Maximum 400, Value 200 and Left -200, showing its middle.
            HScroll1.Value = HScroll1.Maximum \ 2
            ' A scroll bar here stops at Maximum - LargeChange + 1 (VB6's stopped at Maximum), and the view's
            ' border takes 2 of its pixels: the range grows by both, so the far edge can be scrolled to.
            HScroll1.Maximum += HScroll1.LargeChange - 1 + PicMain.Width - PicMain.ClientSize.Width
        End If
        If VScroll1.Enabled Then
            VScroll1.Minimum = 0
            VScroll1.Maximum = PicIma.Height - PicMain.Height
            VScroll1.Value = VScroll1.Maximum \ 2
            VScroll1.Maximum += VScroll1.LargeChange - 1 + PicMain.Height - PicMain.ClientSize.Height
        End If
        imaPic.Visible = True
        Application.DoEvents()
        lblZoomPerc.Text = ZoomPerc * 100 & "%"
        SetZoomButton()
    End Sub
    Private Sub frmImage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub
    ''' <summary>
    ''' Places the form at a fixed size, centred horizontally over SQLbase and level with its top,
    ''' then shows the source picture at 100%.
    ''' </summary>
    Private Sub frmImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ZoomPerc = 1
        GotChanged = False
        UpdateBtnStat = SQLbase.btnUpdate.Enabled
        Zoomer = False
        Label1.Text = "Drag your mouse to select an area.  When satisfied with the preview, hit done."
        Me.Width = 1024
        Me.Height = 641
        PicMain.Left = 33
        PicMain.Top = 65
        PicMain.Width = 800
        PicMain.Height = 480
        PicIma.Left = 0
        PicIma.Top = 0
        Me.Left = SQLbase.Left + ((SQLbase.Width - Me.Width) / 2)
        Me.Top = SQLbase.Top
        Me.Text = MeText() & " / Crop-Zoom"
        Me.Icon = Pool.Icon

        ' imaPic gets a copy, so drawing and zooming never touch SQLbase.CropBitmap.
        imaPic.Image = New Bitmap(SQLbase.CropBitmap.Image)
        SetImaPic()

    End Sub
    ''' <summary>
    ''' A drag on the bar raises Scroll as well as ValueChanged, while a Value set in code raises
    ''' only ValueChanged; both set the same offset.
    ''' </summary>
    Private Sub HScroll1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
        PicIma.Left = 0 - HScroll1.Value
    End Sub
    Private Sub HScroll1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScroll1.ValueChanged
        PicIma.Left = 0 - HScroll1.Value
    End Sub
    Private Sub VScroll1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll
        PicIma.Top = 0 - VScroll1.Value
    End Sub
    Private Sub VScroll1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScroll1.ValueChanged
        PicIma.Top = 0 - VScroll1.Value
    End Sub

    ''' <summary>
    ''' Without a selection only the update button state saved at load is restored; with one, the
    ''' preview image is handed to SQLbase.picPLay and SQLbase.PicUp is set.
    ''' </summary>
    Private Sub lblDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDone.Click
        If Not GotChanged Then
            SQLbase.btnUpdate.Enabled = UpdateBtnStat
        Else
            SQLbase.picPLay.Image = PicPreview.Image
            SQLbase.PicUp = True
        End If


        Close()
    End Sub

    Private Sub lblcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.Click
        SQLbase.btnUpdate.Enabled = UpdateBtnStat
        Close()
    End Sub
    ''' <summary>
    ''' Contrast is kept between 0.5 and 1.5 by disabling the button that would step past either
    ''' end.
    ''' </summary>
    Private Sub SetContrastButton()
        If myContrast >= 1.5 Then labContPlus.Enabled = False Else labContPlus.Enabled = True
        If myContrast <= 0.5 Then labContLess.Enabled = False Else labContLess.Enabled = True
        labContrast.Text = myContrast * 100 & "%"
    End Sub
    Private Sub SetZoomButton()
        ' With no scrollbars the whole image already fits the viewport, so zoom out is disabled;
        ' zoom in stays enabled below 100%.
        If Not HScroll1.Enabled And Not VScroll1.Enabled Then
            lblZoomOut.Enabled = False
            lblZoomIn.Enabled = ZoomPerc < 1
        ElseIf ZoomPerc <= 0.2 Then
            lblZoomOut.Enabled = False
            lblZoomIn.Enabled = True
        ElseIf ZoomPerc >= 1 Then
            lblZoomOut.Enabled = True
            lblZoomIn.Enabled = False
        Else
            lblZoomIn.Enabled = True
            lblZoomOut.Enabled = True
        End If

    End Sub

    Private Sub lblZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblZoomOut.Click
        ' Rounding to one decimal keeps the steps at exact tenths (1.0, 0.8 ... 0.2), so the
        ' bounds tests in SetZoomButton are met exactly.
        ZoomPerc = Math.Round(ZoomPerc - 0.2, 1)
        ZoomMe()
        SetZoomButton()
    End Sub

    Private Sub lblZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblZoomIn.Click
        ZoomPerc = Math.Round(ZoomPerc + 0.2, 1)
        ZoomMe()
        SetZoomButton()
    End Sub

    Private Sub labHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labHelp.Click
        Dim tmp As String
        ' The longer text, naming the player and the alias file, is used only when lblID is not
        ' "NEW" and holds a number above 0.
        If SQLbase.lblID.Text <> "NEW" And Val(SQLbase.lblID.Text) > 0 Then
            tmp = "Select the image area to use for " & RTFName(2, False) & "’s photo. Adjust the contrast and/or zoom-out as needed in order to make the best selection. When you are satisfied with the preview, click ""Done""." & vbCrLf & vbCrLf &
                        "Seldato creates its own 90 × 120 pixel jpeg copy named after the alias (" & Trim(SQLbase.txtNickName.Text) & ".jpg) and saved in folder " & GamePath & PicPath & ". Your original is NOT modified and remains untouched." & vbCrLf & vbCrLf &
                        "When moving to a new PC, copy the contents of the ""Pictures"" folder to port your player photo collection to the new device."
        Else
            tmp = "Select the image area to use for this player’s photo.  Adjust the contrast, and/or zoom-out as needed in order to make the best selection. When you are satisfied with the preview, click ""Done""." & vbCrLf & vbCrLf &
                        "Seldato creates its own 90 × 120 pixel jpeg copy named after the alias and saved in folder " & GamePath & PicPath & ". Your original is NOT modified and remains untouched." & vbCrLf & vbCrLf &
                        "When moving to a new PC, copy the contents of the ""Pictures"" folder to port your player photo collection to the new device."
        End If
        ' Topics is set before HelpMe is called.
        Topics = "photobooth"
        Pool.HelpMe(False, tmp, False)
    End Sub
    Private Sub labBooth_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labBooth.Click
        ' Stop acts as a breakpoint for this one session user only; for anyone else the click does
        ' nothing.
        If UCase(SessionUser) = "INGENLAB" Then Stop
    End Sub
    Private Sub labContPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labContPlus.Click
        ' Rounded to tenths for the same reason as the zoom steps; ZoomMe(True) then redraws at
        ' the current zoom without resetting the layout.
        myContrast = Math.Round(myContrast + 0.1, 1)
        ZoomMe(True)
        SetContrastButton()
    End Sub
    Private Sub labContLess_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labContLess.Click
        myContrast = Math.Round(myContrast - 0.1, 1)
        ZoomMe(True)
        SetContrastButton()
    End Sub
End Class
