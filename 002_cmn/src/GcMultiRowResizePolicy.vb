''' <summary>
''' Scales a GcMultiRow grid by its zoom factor when a resize is requested, then hands the control
''' on to the base policy's layout.
''' </summary>
Public Class GcMultiRowResizePolicy
    Inherits GrapeCity.Win.Components.NoResizeFontResizePolicy

    Public Overrides ReadOnly Property TargetType As Type
        Get
            Return GetType(GrapeCity.Win.MultiRow.GcMultiRow)
        End Get
    End Property

    Public Overrides Function GetChildren(control As Control) As IEnumerable(Of Control)
        ' 子を持たないから空を返す
        Return {}
    End Function

    Public Overrides Sub ResizeLayout(control As Control, infos As GrapeCity.Win.Components.ResizeLayoutInfo)
        Dim grid = TryCast(control, GrapeCity.Win.MultiRow.GcMultiRow)
        If grid IsNot Nothing Then
            ' 念のための例外処理
            Try
                ' The smaller factor keeps the grid within both directions; for example, X 1.5 and
                ' Y 1.2 give zoom 1.2. An error from the setter is ignored, so the base call still
                ' runs.
                grid.ZoomFactor = Math.Min(infos.TargetFactorX, infos.TargetFactorY)
            Catch ex As Exception
            End Try
        End If

        MyBase.ResizeLayout(control, infos)
    End Sub
End Class
