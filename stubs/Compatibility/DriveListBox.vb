' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.DriveListBox (not to be had here): the VB6 drive
' list, a ComboBox of the roots of the machine ("C:\", "D:\" ... on Windows; "/" under Linux). Drive
' gives the chosen root; setting it to a drive or to any path on it chooses that drive, and a path on no
' listed drive fails as VB6's "Device unavailable" (error 68).
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            If IO.Path.DirectorySeparatorChar = "/"c Then
                Items.Add("/")
            Else
                For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
                    Items.Add(d.Name)
                Next
            End If
            SelectedIndex = FindDrive(Environment.CurrentDirectory)
        End Sub

        Public Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal Value As String)
                Dim i As Integer = FindDrive(Value)
                If i < 0 Then Err.Raise(68)
                SelectedIndex = i
            End Set
        End Property

        Private Function FindDrive(ByVal Value As String) As Integer
            For i As Integer = 0 To Items.Count - 1
                Dim Root As String = CStr(Items(i))
                If Value.StartsWith(Root, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(Value, Root.TrimEnd("\"c), StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

    End Class

End Namespace
