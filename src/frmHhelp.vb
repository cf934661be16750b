''' <summary>
''' Shows a movable, always-on-top help panel whose labels open a help topic, copy or print the help
''' text, or play related videos. Dragging labDrag moves the whole form: MouseDown stores the
''' cursor's offset from the form's corner in mousex and mousey, MouseMove reapplies that offset
''' while drag is set, and MouseUp clears drag. Load places the form relative to Pool and Lheight
''' before it appears.
''' </summary>
Public Class frmHhelp
    Dim drag As Boolean
    Public mousex As Integer
    Public mousey As Integer

    Private Sub LabDrag_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseDown
        drag = True
        ' Example: with the cursor at (500,300) and the form at (400,250), the stored offset is
        ' (100,50), so a later cursor at (520,310) puts the form at (420,260).
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub LabDrag_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub LabDrag_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDrag.MouseUp
        drag = False
    End Sub

    Private Sub frmHhelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = Pool.Left + (Pool.Width - Me.Width) / 2
        ' Dividing by 3 rather than 2 places the panel above the vertical centre; when
        ' HelpFromMyBox is set, the next line shifts it 125 pixels right.
        Me.Top = (Lheight - Me.Height) / 3

        If HelpFromMyBox = True Then Me.Left = Me.Left + 125

        Me.TopMost = True
    End Sub


    Private Sub lblMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMain.Click
        Try
            ' The path joins the help file and the topic with the ::/ separator. Exceptions other
            ' than a missing DLL or entry point propagate and skip the Dispose below.
            HTMLHelp_BaseCall(0, GamePath & HelpName & "::/" & Topics, 1, 0)
        Catch ex As Exception When TypeOf ex Is DllNotFoundException Or TypeOf ex Is EntryPointNotFoundException
            ' The CHM viewer is a Windows DLL: elsewhere the topic's page opens if the program ships it.
            If System.IO.File.Exists(GamePath & Topics) Then
                RunShellExecute("open", GamePath & Topics, 0, 0, SW_SHOWNORMAL)
            Else
                RC = MsgBox("The help viewer is not available on this system, so topic """ & Topics & """ of " & HelpName & " cannot be shown.", vbOKOnly, GameName)
            End If
        End Try
        ' Runs after the viewer call or either fallback, so the form is released rather than only
        ' hidden.
        Dispose()
    End Sub

    Private Sub butHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHide.Click
        ' Resets the image, header and invoice label before closing, so the form returns to its
        ' default content.
        lblHelp.Image = Nothing
        lblHead.Text = "Seldato Pro Help"
        labInvoice.Visible = False
        Close()
    End Sub

    Private Sub labPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labPrinter.Click
        frmPrint.SetItems(24)
    End Sub

    Private Sub lblClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClip.Click
        Windows.Forms.Clipboard.SetText(lblHelp.Text)
        RC = CShort(MsgBox("Content copied to clipboard.", vbOKOnly, GameName))
    End Sub

    Private Sub labVid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labVid.Click, lavVidText.Click
        ' Both the video icon and its text label use labVid's Tag as the target.
        GoToVideo(labVid.Tag.ToString)
    End Sub

    Private Sub labVid2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labVid2.Click, lavVidText2.Click
        GoToVideo(labVid2.Tag.ToString)
    End Sub
End Class
