' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray (not to be had here): a VB6
' array of picture boxes; Click of any element is raised here with that element as sender.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class PictureBoxArray
        Inherits BaseControlArray

        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As PictureBox
            Get
                Return CType(BaseGetItem(Index), PictureBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As PictureBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As PictureBox) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim ctl As PictureBox = CType(o, PictureBox)
            AddHandler ctl.Click, AddressOf Element_Click
        End Sub

        Private Sub Element_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

    End Class

End Namespace
