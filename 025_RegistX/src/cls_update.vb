' Partial disposable class whose flag records whether disposal has already run.
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class cls_update
    Implements IDisposable

    Private disposedValue As Boolean 'ตรวจจับการเรียก Dispose ซ้ำ

    Public Sub New()
        ' Each new instance starts marked as not disposed.
        disposedValue = False
    End Sub

#Region "IDisposable Support"
#End Region

End Class
