Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test opens the form as the program does and disposes of it at the end.
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly form As New iCP12_DAQ.main

    Sub New()
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub
End Class
