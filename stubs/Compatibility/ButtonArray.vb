' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.ButtonArray (not to be had here): a VB6 array of
' command buttons; Click of any element is raised here with that element as sender.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class ButtonArray
        Inherits BaseControlArray

        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Button
            Get
                Return CType(BaseGetItem(Index), Button)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As Button, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As Button) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim ctl As Button = CType(o, Button)
            AddHandler ctl.Click, AddressOf Element_Click
        End Sub

        Private Sub Element_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

    End Class

End Namespace
