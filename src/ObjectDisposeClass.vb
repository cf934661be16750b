''' <summary>
''' Base class for objects that hold resources: Dispose runs Dispose(True) once and stops finalization.
''' </summary>
Public Class ObjectDisposeClass
    Implements IDisposable

    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not disposedValue Then Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
