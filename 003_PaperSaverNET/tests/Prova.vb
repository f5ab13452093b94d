''' <summary>
''' Base of the tests that touch settings, queues or forms: whatever the test changed is put back.
''' </summary>
Public MustInherit Class Prova
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ripristina()
    End Sub

End Class
