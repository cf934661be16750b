' Builds Font objects from an embedded font resource. On first use, the resource bytes are copied
' into unmanaged memory and registered with a private font collection. Each call to GetInstance
' then creates a new Font of the requested size and style from the collection's first family.
Imports System.Drawing.Text
Imports System.Runtime.InteropServices

Module CustomFont
    Private _pfc As PrivateFontCollection = Nothing
    ' Font data used by _pfc; it must stay allocated for as long as the collection is in use.
    Private _fontMem As IntPtr = IntPtr.Zero

        Public ReadOnly Property GetInstance(ByVal Size As Single, ByVal style As FontStyle) As Font
            Get
                ' The collection is created lazily on the first request, so the loading cost is
                ' paid only when a custom font is actually asked for.
                If _pfc Is Nothing Then LoadFont()
                Return New Font(_pfc.Families(0), Size, style)
            End Get
        End Property

        Private Sub LoadFont()
            Try
                _pfc = New PrivateFontCollection()
                Dim fontMemPointer As IntPtr = Marshal.AllocCoTaskMem(My.Resources.palab.Length)
                Marshal.Copy(My.Resources.palab, 0, fontMemPointer, My.Resources.palab.Length)
                _pfc.AddMemoryFont(fontMemPointer, My.Resources.palab.Length)
                _fontMem = fontMemPointer

            Catch ex As Exception
                RC = MsgBox("An error occurred while loading custom font. " & ex.Message & ". Please contact support.")
            End Try

        End Sub
End Module
