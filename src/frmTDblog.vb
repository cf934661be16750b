''' <summary>
''' Lets the user edit a tournament's event summary, which is stored in `Tour.Torganisation` after
''' its first 30 characters. On load the form is positioned, the summary is read back from character
''' 31 on, and the form fades in. While the user types, three characters are blocked and a live
''' character count is shown. On closing, the edited text is written back after the 30-character
''' prefix and the form is disposed.
''' </summary>
Public Class frmTDblog

    Private Sub frmTDblog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A blank organisation is padded to 30 spaces so that the summary still starts at
        ' character 31.
        If Trim$(Tour.Torganisation) = "" Then
            Tour.Torganisation = StrDup(30, " ")
        End If
        Tour.Torganisation = Mid$(Tour.Torganisation, 1, 30) & Trim$(txtBlog.Text)
        Me.Dispose()
    End Sub

    Private Sub frmTDblog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If SQLbase.IsTourUp Then
            ' The form is centred horizontally over `frmtour` and placed one third of the way down
            ' it; otherwise it uses the `PrimeWidth` and `PrimeHeight` area.
            Me.Left = frmtour.Left + ((frmtour.Width - Me.Width) / 2)
            Me.Top = frmtour.Top + ((frmtour.Height - Me.Height) / 3)
        Else
            Me.Left = (PrimeWidth - Me.Width) / 2
            Me.Top = (PrimeHeight - Me.Height) / 3
        End If

        txtBlog.Text = Trim$(Mid$(Tour.Torganisation, 31))
        lblTDhead.Text = Trim$(Tour.Tname)

        If Me.Top < 0 Then Me.Top = 0
        Me.Icon = Pool.Icon
        Me.Text = MeText() & " / TD's Event Summary"

        Application.DoEvents()
        FadeIn(Me)
        Application.DoEvents()

        txtBlog.Focus()
        txtBlog.SelectionLength = 0

    End Sub

    Private Sub labInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labInfo2.Click
        Topics = "blog.html"
        Pool.HelpMe(False, "", False)
    End Sub

    Private Sub txtBlog_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBlog.KeyPress
        ' Turning a blocked key into character 0 and marking it handled discards the keystroke.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case 47, 60, 62 ' Illegal characters: / < >
                KeyAscii = 0
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtBlog_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBlog.TextChanged
        If Not SkipCode Then
            ' The count uses the trimmed text, so leading and trailing spaces are not counted.
            If Len(txtBlog.Text) > 0 Then lblChar.Text = "(" & Len(Trim$(txtBlog.Text)) & "/2000 chars)" Else lblChar.Text = "(0/2000 chars)"
        End If
    End Sub

End Class
