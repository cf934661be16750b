''' <summary>
''' Places itself on load, centred across PrimeWidth and a third down PrimeHeight, with a shared
''' icon and caption prefix.
''' </summary>
Public Class frmEloTable

    Private Sub frmEloTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = CInt((PrimeWidth - Me.Width) / 2)
        Me.Top = CInt((PrimeHeight - Me.Height) / 3)
        Me.Icon = Pool.Icon
        Me.Text = Module1.MeText & " / Elo-Rating Equal-Match Race Table"
    End Sub

End Class
