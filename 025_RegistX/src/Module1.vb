''' <summary>
''' Creates an updater, runs its Update once, then disposes it on a single-threaded apartment
''' thread.
''' </summary>
Module Module1

    <STAThread>
    Sub Main()
        Dim upd As New RegistX.cls_update
        upd.Update()
        upd.Dispose()
    End Sub

End Module
