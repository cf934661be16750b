' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FileListBox (not to be had here): the VB6 file
' list. It lists by name the files of Path that match Pattern (one or more masks split by ";", e.g.
' "*.tmn;*.txt", matched without regard to case), leaving out hidden files as VB6 does by default.
' Refresh re-reads the folder.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox

        Private m_Path As String = ""
        Private m_Pattern As String = "*.*"

        Public Sub New()
            Path = Environment.CurrentDirectory
        End Sub

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal Value As String)
                Dim NewPath As String = DirListBox.TrimPath(Value)
                If Not IO.Directory.Exists(NewPath) Then Throw New IO.DirectoryNotFoundException("Path not found: " & Value)
                m_Path = NewPath
                Fill()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return m_Pattern
            End Get
            Set(ByVal Value As String)
                m_Pattern = Value
                Fill()
            End Set
        End Property

        Public Overrides Sub Refresh()
            If IO.Directory.Exists(m_Path) Then Fill()
            MyBase.Refresh()
        End Sub

        Private Sub Fill()
            Dim Names As New List(Of String)
            Dim Masks() As String = m_Pattern.Split(";"c)
            For Each f As IO.FileInfo In New IO.DirectoryInfo(m_Path).GetFiles()
                If (f.Attributes And IO.FileAttributes.Hidden) = 0 Then
                    For Each Mask As String In Masks
                        Mask = LCase(Trim(Mask))
                        If Mask = "*.*" OrElse LCase(f.Name) Like Mask Then
                            Names.Add(f.Name)
                            Exit For
                        End If
                    Next
                End If
            Next
            Names.Sort(StringComparer.OrdinalIgnoreCase)

            BeginUpdate()
            Items.Clear()
            Items.AddRange(Names.ToArray())
            EndUpdate()
        End Sub

    End Class

End Namespace
