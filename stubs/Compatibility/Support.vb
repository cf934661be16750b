' Stand-in for the Microsoft.VisualBasic.Compatibility.VB6.Support module (not to be had here): only
' FontChangeUnderline, which gives a copy of a font with underline set or cleared.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Public Function FontChangeUnderline(ByVal CurrentFont As Font, ByVal Underline As Boolean) As Font
            If Underline Then
                Return New Font(CurrentFont, CurrentFont.Style Or FontStyle.Underline)
            Else
                Return New Font(CurrentFont, CurrentFont.Style And Not FontStyle.Underline)
            End If
        End Function

    End Module

End Namespace
