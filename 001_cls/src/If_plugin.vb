''' <summary>
''' Contract for plugins that receive a value by reference and expose a value back.
''' </summary>
Public Interface If_plugin
    Sub SetValue(ByRef val As Object)
    ReadOnly Property GetValue As Object


End Interface
