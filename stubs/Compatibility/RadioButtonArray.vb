' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray (not to be had here): a VB6
' array of option buttons; CheckedChanged and MouseUp of any element are raised here with that element
' as sender.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Forwards only each button's CheckedChanged and MouseUp, with the button as sender; the
    ''' library's RadioButtonArray also forwards Click, KeyPress, Enter and more.
    ''' </summary>
    Public Class RadioButtonArray
        Inherits BaseControlArray

        Public Event CheckedChanged As EventHandler
        Public Event MouseUp As MouseEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As RadioButton
            Get
                Return CType(BaseGetItem(Index), RadioButton)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As RadioButton, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As RadioButton) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim ctl As RadioButton = CType(o, RadioButton)
            AddHandler ctl.CheckedChanged, AddressOf Element_CheckedChanged
            AddHandler ctl.MouseUp, AddressOf Element_MouseUp
        End Sub

        Private Sub Element_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub

        Private Sub Element_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseUp(sender, e)
        End Sub

    End Class

End Namespace
