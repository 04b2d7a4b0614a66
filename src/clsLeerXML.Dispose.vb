Partial Public Class clsLeerXML
    Implements IDisposable

    ''' <summary>
    ''' Becomes True on the first Dispose call, so any later call skips the disposing branch.
    ''' </summary>
    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' The object was already cleaned up explicitly, so the runtime is told not to run a
        ' finalizer for it.
        GC.SuppressFinalize(Me)
    End Sub
End Class
