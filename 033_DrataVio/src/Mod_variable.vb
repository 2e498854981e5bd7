''' <summary>
''' Holds program-wide shared state; main passes the shared ClsGloval object to StartModule.start.
''' </summary>
Module Mod_variable
    Public gs_dentype As String

    Public ClsGloval As New cls.Cls_GlovalValiable

    Sub main()

        Dim semp As New StartModule
        semp.start("148", ClsGloval, True, True)
    End Sub
End Module
