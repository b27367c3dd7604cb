<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Every test leaves the program closed and its settings removed.
Public MustInherit Class BaseTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseMain()
    End Sub

End Class
