Namespace Microsoft.VisualBasic.Compatibility.VB6
End Namespace
