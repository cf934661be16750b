' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.DirListBox (not to be had here): the VB6 folder
' list. It shows the folders from the root down to Path, then the sub-folders of Path, indented like a
' tree. DirListIndex is -1 for Path itself, -2 for its parent and so on up, 0 and up for its
' sub-folders; DirList(n) gives the full path of entry n. Setting Path to another folder raises Change;
' the refilling of the list raises no SelectedIndexChanged.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DirListBox
        Inherits ListBox

        Public Event Change As EventHandler

        Private m_Path As String = ""
        Private ReadOnly Folders As New List(Of String)
        Private CurrentItem As Integer
        Private Filling As Boolean

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            ItemHeight = Font.Height
            Path = Environment.CurrentDirectory
        End Sub

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal Value As String)
                Dim NewPath As String = TrimPath(Value)
                If Not IO.Directory.Exists(NewPath) Then
                    Dim Root As String = IO.Path.GetPathRoot(NewPath)
                    If Root = "" OrElse Not IO.Directory.Exists(Root) Then Err.Raise(68)
                    Throw New IO.DirectoryNotFoundException("Path not found: " & Value)
                End If
                If NewPath = m_Path Then Exit Property
                Fill(NewPath)
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property DirListIndex() As Integer
            Get
                If SelectedIndex < 0 Then Return -1
                Return SelectedIndex - CurrentItem - 1
            End Get
        End Property

        Public ReadOnly Property DirList(ByVal Index As Integer) As String
            Get
                Return Folders(Index + CurrentItem + 1)
            End Get
        End Property

        ' Re-reads the sub-folders of Path, as VB6's Refresh does.
        Public Overrides Sub Refresh()
            If IO.Directory.Exists(m_Path) Then Fill(m_Path)
            MyBase.Refresh()
        End Sub

        ' Drops trailing separators, except the one of a root ("/", "C:\").
        Friend Shared Function TrimPath(ByVal Value As String) As String
            Dim t As String = Value.TrimEnd("\"c, "/"c)
            If t = "" AndAlso Value <> "" Then t = Value.Substring(0, 1)
            If t.EndsWith(":") Then t = t & "\"
            Return t
        End Function

        ' Path changes only once its sub-folders could be read.
        Private Sub Fill(ByVal NewPath As String)
            Dim Subs() As String = IO.Directory.GetDirectories(NewPath)
            m_Path = NewPath
            Dim RootLen As Integer = IO.Path.GetPathRoot(m_Path).Length
            Dim Sep As String = If(m_Path.Contains("\"), "\", CStr(IO.Path.DirectorySeparatorChar))
            For i As Integer = 0 To Subs.Length - 1
                Subs(i) = IO.Path.GetFileName(Subs(i))
            Next
            Array.Sort(Subs, StringComparer.OrdinalIgnoreCase)

            Filling = True
            BeginUpdate()
            Try
                Items.Clear()
                Folders.Clear()
                AddFolder(m_Path.Substring(0, RootLen), m_Path.Substring(0, RootLen))
                For i As Integer = RootLen + 1 To m_Path.Length - 1
                    If m_Path(i) = "\"c OrElse m_Path(i) = "/"c Then AddFolder(m_Path.Substring(0, i), Nothing)
                Next
                If m_Path.Length > RootLen Then AddFolder(m_Path, Nothing)
                CurrentItem = Folders.Count - 1
                For Each Name As String In Subs
                    AddFolder(If(m_Path.Length = RootLen, m_Path, m_Path & Sep) & Name, Name)
                Next
                SelectedIndex = CurrentItem
            Finally
                EndUpdate()
                Filling = False
            End Try
        End Sub

        Private Sub AddFolder(ByVal FullPath As String, ByVal Name As String)
            If Name Is Nothing Then Name = FullPath.Substring(FullPath.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            Folders.Add(FullPath)
            Items.Add(Name)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If Not Filling Then MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            ItemHeight = Font.Height
        End Sub

        ' Folders above Path and Path itself step in one level each; sub-folders one level more.
        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim Level As Integer = Math.Min(e.Index, CurrentItem + 1)
                Using TextBrush As New SolidBrush(e.ForeColor)
                    e.Graphics.DrawString(CStr(Items(e.Index)), e.Font, TextBrush, e.Bounds.Left + Level * 8, e.Bounds.Top)
                End Using
            End If
            e.DrawFocusRectangle()
        End Sub

    End Class

End Namespace
