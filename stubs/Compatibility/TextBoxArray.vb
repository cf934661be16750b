' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray (not to be had here): a VB6 array
' of text boxes; Click, Enter, KeyPress, Leave, MouseDown and TextChanged of any element are raised
' here with that element as sender.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Forwards just these six element events, with the box as sender; the library's TextBoxArray
    ''' also forwards further TextBox events such as KeyDown, KeyUp, MouseMove and MouseUp.
    ''' </summary>
    Public Class TextBoxArray
        Inherits BaseControlArray

        Public Event Click As EventHandler
        Public Event Enter As EventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event Leave As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event TextChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As TextBox
            Get
                Return CType(BaseGetItem(Index), TextBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As TextBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As TextBox) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim ctl As TextBox = CType(o, TextBox)
            AddHandler ctl.Click, AddressOf Element_Click
            AddHandler ctl.Enter, AddressOf Element_Enter
            AddHandler ctl.KeyPress, AddressOf Element_KeyPress
            AddHandler ctl.Leave, AddressOf Element_Leave
            AddHandler ctl.MouseDown, AddressOf Element_MouseDown
            AddHandler ctl.TextChanged, AddressOf Element_TextChanged
        End Sub

        Private Sub Element_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Private Sub Element_Enter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Enter(sender, e)
        End Sub

        Private Sub Element_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub

        Private Sub Element_Leave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Leave(sender, e)
        End Sub

        Private Sub Element_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(sender, e)
        End Sub

        Private Sub Element_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent TextChanged(sender, e)
        End Sub

    End Class

End Namespace
