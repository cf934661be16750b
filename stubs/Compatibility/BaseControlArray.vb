' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray (not to be had here): the
' common part of the VB6 control arrays. It keeps the index of each element, both ways, and has the
' typed array hook an element's events the first time SetIndex gives it an index.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly IndexOf As New Dictionary(Of Object, Short)
        Private ReadOnly ControlAt As New Dictionary(Of Short, Object)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        ' Elements are hooked as SetIndex adds them, so there is nothing to hold back between these two.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Sub BaseSetIndex(ByVal o As Object, ByVal Index As Short)
            If IndexOf.ContainsKey(o) Then
                ControlAt.Remove(IndexOf(o))
            Else
                HookUpControlEvents(o)
            End If
            IndexOf(o) = Index
            ControlAt(Index) = o
        End Sub

        Protected Function BaseGetIndex(ByVal o As Object) As Short
            Return IndexOf(o)
        End Function

        Protected Function BaseGetItem(ByVal Index As Short) As Object
            Dim o As Object = Nothing
            ControlAt.TryGetValue(Index, o)
            Return o
        End Function

        Protected MustOverride Sub HookUpControlEvents(ByVal o As Object)

    End Class

    ' The typed part that ButtonArray, LabelArray and PictureBoxArray share: Click of any element is raised here
    ' with that element as sender.
    Public MustInherit Class ClickControlArray(Of T As Control)
        Inherits BaseControlArray

        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return CType(BaseGetItem(Index), T)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, T).Click, AddressOf Element_Click
        End Sub

        Private Sub Element_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

    End Class

End Namespace
