' A contact window that positions itself from the stored screen size, opens a mailto link for
' whichever of four labels is clicked, and opens a support web page from Label2. The web address
' carries the program version, the OS version and the hall's name, city and state, plus a tour
' manager and email when those are set. Every mail link goes through the local ShellExecute
' wrapper, which falls back to OpenEmail and then to a message box.
Option Strict Off
Option Explicit On

Public Class ReachUs
    Inherits System.Windows.Forms.Form

    Private Sub ReachUs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres horizontally but places the form a third of the way down; e.g. Lwidth 1024 and
        ' Width 400 give Left 312, and Lheight 768 and Height 300 give Top 156.
        Me.Left = (Lwidth - Me.Width) / 2
        Me.Top = (Lheight - Me.Height) / 3
        Me.Icon = Pool.Icon
    End Sub

    Private Sub OnlineF()
        On Error GoTo L1

        Dim ERS, CODEY As String
        Dim Retried As Boolean

        ERS = ""
        ' Only the first apostrophe is removed, so "Joe's Hall" becomes "Joes Hall", and any later
        ' apostrophe stays.
        If InStr(MyHall.Hall, "'") Then
            ERS = Mid(MyHall.Hall, 1, InStr(MyHall.Hall, "'") - 1) & Mid$(MyHall.Hall, InStr(MyHall.Hall, "'") + 1)
        Else
            ERS = Trim(MyHall.Hall)
        End If
        ERS = Trim(ERS)

L0:
        CODEY = "www.helpdesk.example/support.php?client=" & Uri.EscapeDataString("(" & MAINVERSION & Trim(Str(SOFTIDV3)) & " " & GetOsVersion() & ") " & ERS & " / ")
        ' The tourmgr and email parameters are added only when non-blank, and the email is also
        ' left out when it still holds the built-in placeholder address.
        CODEY = CODEY & Uri.EscapeDataString(Trim(MyHall.HCity) & " " & Trim(MyHall.HState)) & IIf(Trim(MyHall.Inquiry) <> "", "&tourmgr=" & Uri.EscapeDataString(Trim(MyHall.Inquiry)), "") & IIf(Trim(MyHall.Hemail) <> "" And Trim(MyHall.Hemail) <> "tourmanager@yoursite.com", "&email=" & Uri.EscapeDataString(Trim(MyHall.Hemail)), "")

        RunShellExecute("open", CODEY, 0, 0, vbNormalFocus)
        Exit Sub
' The first error above falls back to the trimmed raw hall name, and the link is built once more.
L1:
        ' Retried stops the handler from looping when the fallback attempt fails as well.
        If Retried Then Exit Sub
        Retried = True
        ERS = Trim(MyHall.Hall)
        Resume L0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub lLinkD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLink3.Click, lblLink2.Click, lblLink1.Click, lblLink4.Click
        Dim value As Label
        Dim ERS As String
        Dim RetVal As Integer
        On Error GoTo lLinkD_ClickErr
        value = sender
        ERS = ""
        ' ERS is always empty here, so each message body is blank; a sender with any other name
        ' opens nothing.
        Select Case value.Name
            Case "lblLink1"
                RetVal = ShellExecute(Me.Handle.ToInt32, "Open", "mailto:info@helpdesk.example?subject=FennerenTour_Info&body=" & ERS, Nothing, My.Application.Info.DirectoryPath, 1)
            Case "lblLink2"
                RetVal = ShellExecute(Me.Handle.ToInt32, "Open", "mailto:sales@helpdesk.example?subject=FennerenTour_Sales&body=" & ERS, Nothing, My.Application.Info.DirectoryPath, 1)
            Case "lblLink3"
                RetVal = ShellExecute(Me.Handle.ToInt32, "Open", "mailto:support@helpdesk.example?subject=FennerenTour_Support&body=" & ERS, Nothing, My.Application.Info.DirectoryPath, 1)
            Case "lblLink4"
                RetVal = ShellExecute(Me.Handle.ToInt32, "Open", "mailto:webmaster@helpdesk.example?subject=WelroTo_Webmaster&body=" & ERS, Nothing, My.Application.Info.DirectoryPath, 1)
        End Select

        Exit Sub
lLinkD_ClickErr:
        ErrorNotice(Err.Number, "lLinkD ReachUs")
    End Sub

    ' shell32 is a Windows DLL: where it is missing the mail link opens through OpenEmail, or the user is told
    ' where to write.
    Private Function ShellExecute(ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Try
            Return Module1.ShellExecute(hWnd, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)
        Catch ex As Exception When TypeOf ex Is DllNotFoundException Or TypeOf ex Is EntryPointNotFoundException
            ' Position 8 skips the seven characters of "mailto:", so the address is the text up to
            ' "?", and the subject text follows it in parentheses.
            If Not OpenEmail(lpFile) Then RC = MsgBox("No mail program could be opened.  Please send your message to " & Mid(lpFile, 8, InStr(lpFile, "?") - 8) & " (" & Mid(lpFile, InStr(lpFile, "?") + 1) & ").", vbOKOnly, GameName)
            ' This gives the caller a value above 32, the range ShellExecute uses for success.
            Return 33
        End Try
    End Function

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        OnlineF()
    End Sub
End Class
