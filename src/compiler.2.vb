' Part of a Windows Forms form with a drive list box, a label and a helper that returns a file's
' size in bytes.
Partial Public Class compiler
    Inherits System.Windows.Forms.Form

    Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Public WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' FileInfo.Length throws if the file doesn't exist, so callers must pass an existing path.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFile As New System.IO.FileInfo(MyFilePath)
        Return MyFile.Length
    End Function
End Class
