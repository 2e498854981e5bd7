''' <summary>
''' Scales every sheet of an FpSpread by its zoom factor, using the smaller of the two target
''' factors, and then runs the base policy's layout on the control itself.
''' </summary>
Public Class SpreadResizePolicy
    Inherits GrapeCity.Win.Components.NoResizeFontResizePolicy

    Public Overrides ReadOnly Property TargetType As Type
        Get
            Return GetType(FarPoint.Win.Spread.FpSpread)
        End Get
    End Property

    Public Overrides Function GetChildren(control As Control) As IEnumerable(Of Control)
        ' 子を持たないから空を返す
        Return {}
    End Function

    Public Overrides Sub ResizeLayout(control As Control, infos As GrapeCity.Win.Components.ResizeLayoutInfo)
        Dim grid = TryCast(control, FarPoint.Win.Spread.FpSpread)
        ' A control that is not an FpSpread, or has no sheets, is not zoomed but still reaches the
        ' base call.
        If grid IsNot Nothing AndAlso grid.Sheets.Count > 0 Then
            For Each sheet As FarPoint.Win.Spread.SheetView In grid.Sheets
                ' The try sits inside the loop, so a sheet that rejects its zoom does not stop the
                ' remaining sheets; for example, factors 0.8 and 1.0 set each sheet to 0.8.
                Try
                    ' 念のための例外処理
                    sheet.ZoomFactor = Math.Min(infos.TargetFactorX, infos.TargetFactorY)
                Catch ex As Exception
                End Try
            Next
        End If

        MyBase.ResizeLayout(control, infos)
    End Sub
End Class
