''' <summary>
''' Modal news dialog: PrepNews sets the text, shows Label2 only if the text contains "**", then
''' opens the form.
''' </summary>
Public Class FargoNews

    Private Sub FargoNews_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centred horizontally and placed a third of the way down the PrimeWidth by PrimeHeight
        ' area.
        Me.Left = CInt((PrimeWidth - Me.Width) / 2)
        Me.Top = CInt((PrimeHeight - Me.Height) / 3)
        Me.Icon = My.Forms.Pool.Icon

    End Sub
    Sub PrepNews(ByVal NewStuff As String)
        labVNews.Text = NewStuff
        If InStr(NewStuff, "**") <> 0 Then
            Label2.Visible = True
        Else
            Label2.Visible = False
        End If
        ' Blocks until the form closes.
        Me.ShowDialog()

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        GoToVideo("37")

    End Sub
End Class
