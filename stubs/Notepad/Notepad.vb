' Stand-in for Windows' notepad.exe, the host program WeldeRa starts to show a text file it has written
' (Process.Start("notepad.exe", file)): a plain stand-in that lets that call run. It opens the file in a text
' editor of the desktop where one is installed, and otherwise does nothing. .ci/run puts it on the PATH.
Module Notepad
    ' Text editors of Linux desktops; the first one found on the PATH opens the file.
    ReadOnly Editors() As String = {"gedit", "gnome-text-editor", "mousepad", "kate", "kwrite", "xed", "pluma", "leafpad", "featherpad", "geany"}

    Sub Main(args() As String)
        ' The program names its files with Windows' backslashes.
        Dim Target As String = String.Join(" ", args).Replace("\", Path.DirectorySeparatorChar)
        If Not File.Exists(Target) Then Exit Sub
        For Each Editor As String In Editors
            For Each Folder As String In Environment.GetEnvironmentVariable("PATH").Split(Path.PathSeparator)
                If File.Exists(Path.Combine(Folder, Editor)) Then
                    Process.Start(Path.Combine(Folder, Editor), """" & Target & """")
                    Exit Sub
                End If
            Next
        Next
    End Sub
End Module
