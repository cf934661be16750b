' Shows a beta-release notice on load and lets the user either close it and continue, or quit the
' program.
Option Strict Off
Option Explicit On
Friend Class frmWarning
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click()
        Me.Close()
    End Sub

    Private Sub frmWarning_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim str As String
        ' Centres the form horizontally and puts its top a third of the way down the free height;
        ' e.g. Lwidth 1000 and Width 400 give Left 300.
        Me.Left = CInt((Lwidth - Me.Width) / 2)
        Me.Top = CInt((Lheight - Me.Height) / 3)
        Me.Text = MeText() & " / BETA Release"
        ' Doubled quotes produce literal quotation marks, and each vbCrLf pair leaves a blank line
        ' between paragraphs.
        str =
        "PLEASE NOTE THAT THIS RELEASE IS ""BETA"" WHICH MEANS IT HAS NOT " &
        "GONE THROUGH THE USUAL RIGOROUS TESTING PROCEDURES APPLIED FOR " &
        "FINAL RELEASES." & vbCrLf & vbCrLf & ("We are pleased to make this " &
        "Beta available for TESTING & EVALUATION ONLY while development continues " &
        "on the final release.  Because of the ""BETA"" status, we can only " &
        "offer limited Help on its use and functionality.  Please let us know if you " &
        "have any difficulties so that any bug can be corrected.") & vbCrLf & vbCrLf & ("We strongly recommend KEEPING " &
        "AN UPDATED HARD COPY AT ALL TIME if using this BETA in real-time tournaments.")
        txtlicense.Text = (str)
        txtlicense.Visible = True
    End Sub

    ''' <summary>
    ''' Closes only this form, so the rest of the application keeps running.
    ''' </summary>
    Private Sub butAgree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAgree.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Declining uses End, which stops the whole application at once.
    ''' </summary>
    Private Sub butNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNo.Click
        End
    End Sub
End Class
