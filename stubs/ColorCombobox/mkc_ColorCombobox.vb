' Stand-in for mkc_ColorCombobox (a third-party colour combo box, not to be had here): an owner-drawn
' ComboBox listing the colours of the kind ColorType names (the program uses KnownColor: every known
' colour, in KnownColor order), each with a swatch. SetIndex(n) chooses entry n, IndexOn gives the entry
' chosen, and SelectedColorChanged tells the colour of each new choice.
Public Class mkc_ColorCombobox
    Inherits ComboBox

    Public Enum ColorEnum
        KnownColor
    End Enum

    Public Event SelectedColorChanged(ByVal SelectedColor As Color)

    Private m_ColorType As ColorEnum

    Public Sub New()
        DropDownStyle = ComboBoxStyle.DropDownList
        DrawMode = DrawMode.OwnerDrawFixed
        FillColors()
    End Sub

    Public Property ColorType() As ColorEnum
        Get
            Return m_ColorType
        End Get
        Set(ByVal Value As ColorEnum)
            m_ColorType = Value
            FillColors()
        End Set
    End Property

    Public ReadOnly Property IndexOn() As Integer
        Get
            Return SelectedIndex
        End Get
    End Property

    Public Sub SetIndex(ByVal Index As Integer)
        If Index >= 0 AndAlso Index < Items.Count Then SelectedIndex = Index
    End Sub

    Private Sub FillColors()
        BeginUpdate()
        Items.Clear()
        For Each k As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Items.Add(Color.FromKnownColor(k))
        Next
        EndUpdate()
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        If SelectedIndex >= 0 Then RaiseEvent SelectedColorChanged(CType(SelectedItem, Color))
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 AndAlso e.Index < Items.Count Then
            Dim c As Color = CType(Items(e.Index), Color)
            Dim Swatch As New Rectangle(e.Bounds.Left + 2, e.Bounds.Top + 2, 20, e.Bounds.Height - 4)
            Using Fill As New SolidBrush(c)
                e.Graphics.FillRectangle(Fill, Swatch)
            End Using
            e.Graphics.DrawRectangle(Pens.Black, Swatch)
            Using TextBrush As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(c.Name, e.Font, TextBrush, Swatch.Right + 4, e.Bounds.Top)
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub

End Class
