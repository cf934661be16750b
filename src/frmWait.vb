''' <summary>
''' Small wait dialog. On load it is centred horizontally in Lwidth and placed a third of the way
''' down Lheight. Timer1 advances the PGB bar one step per tick and stops at Maximum. Clicking labCD
''' while it reads "Cancel Download" cancels SQLbase.wcD's async transfer.
''' </summary>
Public Class frmWait

    Private Sub frmWait_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub wait_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Left = CInt((Lwidth - Me.Width) / 2)
        Me.Top = CInt((Lheight - Me.Height) / 3)
        Me.lblWAIT.Text = "Please Wait..."
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Me.PGB.Value = Me.PGB.Maximum Then
            Me.Timer1.Enabled = False
            Exit Sub
        End If
        Me.PGB.Value = Me.PGB.Value + 1
    End Sub

    Private Sub labCD_Click(sender As Object, e As EventArgs) Handles labCD.Click
        Select Case Me.labCD.Text
            Case "Cancel Download"
                SQLbase.wcD.CancelAsync()
            Case "Cancel Upload"
        End Select
    End Sub

End Class
