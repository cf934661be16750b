' Sizes the upload form and positions it over the Pool window on load; for tour uploads it also
' presets the auto-upload checkbox and sets its visibility, then fades the form in.
Option Strict Off
Option Explicit On
Imports FluentFTP
Partial Public Class frmUpload
    Inherits System.Windows.Forms.Form

    Private Sub frmUpload_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Width = 356
        Me.Height = 271
        ' The form is centred horizontally on Pool and placed a third of the way down Lheight.
        Me.Left = Pool.Left + ((Pool.Width - Me.Width) / 2)
        Me.Top = (Lheight - Me.Height) / 3
        If UploadID = "TOUR" Then
            ' SkipCode stays True only while chkUP.Checked and visibility are assigned.
            SkipCode = True
            chkUP.Checked = AutoUpload
            If Tour.Tsingle = 5 Then
                If Not ((Tour.TRaceArr(3, 1) = 1) And Tour.TRaceArr(3, 2)) <> 0 Then
                    chkUP.Visible = False
                Else
                    chkUP.Visible = True
                End If
            Else
                chkUP.Visible = True
            End If
            SkipCode = False
            lblLog.Text = "Please Wait..."
        End If
        labHelpUp.Font = TimeFontSM
        labHelpUp.Text = "See ""WEB Publishing Tools"" in menu ""Tool"" for more upload options."
        FadeIn(Me)
    End Sub
End Class
