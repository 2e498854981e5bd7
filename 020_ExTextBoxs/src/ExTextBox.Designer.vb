Partial Class ExTextBox

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal bDisposing As Boolean)
        '===============================================================
        '標準処理
        '===============================================================
        If bDisposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(bDisposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '===============================================================
        components = New System.ComponentModel.Container
        _Format = ""
        _PermDefine = ""
        _Perm = ""
    End Sub

End Class
