' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray (not to be had here): a VB6
' array of picture boxes; Click of any element is raised here with that element as sender.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class PictureBoxArray
        Inherits ClickControlArray(Of PictureBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

    End Class

End Namespace
