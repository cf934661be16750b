' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray (not to be had here): a VB6 array
' of check boxes. The program handles no event of the array itself, so none is forwarded.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class CheckBoxArray
        Inherits BaseControlArray

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As CheckBox
            Get
                Return CType(BaseGetItem(Index), CheckBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As CheckBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As CheckBox) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        End Sub

    End Class

End Namespace
