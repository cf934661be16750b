' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString (not to be had here): the VB6
' "String * n". It starts as n null characters; a value set is cut to n characters or padded with spaces.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class FixedLengthString

        Private ReadOnly MaxLength As Integer
        Private m_Value As String

        Public Sub New(ByVal MaxLength As Integer)
            Me.MaxLength = MaxLength
            m_Value = New String(ChrW(0), MaxLength)
        End Sub

        Public Property Value() As String
            Get
                Return m_Value
            End Get
            Set(ByVal NewValue As String)
                If NewValue Is Nothing Then NewValue = ""
                If NewValue.Length > MaxLength Then
                    m_Value = NewValue.Substring(0, MaxLength)
                Else
                    m_Value = NewValue.PadRight(MaxLength)
                End If
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return m_Value
        End Function

    End Class

End Namespace
