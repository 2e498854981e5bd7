' Holds schema changes that add nullable bank-account columns to Nyukin and two numeric columns to
' m_ken_soryo, plus a dispose pattern that releases nothing and only records that disposal
' happened.
Partial Public Class cls_update
    Implements IDisposable

    Private Sub AddColumns()

        Dim SQL As String = ""

        ' All five columns are nullable, so existing Nyukin rows stay valid without default
        ' values.
        SQL = "ALTER TABLE dbo.Nyukin ADD " & vbCrLf
        SQL = SQL & "bank_name nvarchar(30) NULL, bank_branch_name nvarchar(30) NULL, " & vbCrLf
        SQL = SQL & "account_kind nvarchar(4) NULL, account_no nvarchar(12) NULL, " & vbCrLf
        SQL = SQL & "account_name nvarchar(30) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""

        SQL = "ALTER TABLE dbo.m_ken_soryo ADD " & vbCrLf
        ' numeric(3, 0) stores whole numbers from -999 to 999.
        SQL = SQL & "nissu numeric(3, 0) NULL, morning_nissu numeric(3, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SQL)

    End Sub


    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the check, so repeated calls only leave the flag true.
        disposedValue = True
    End Sub


#Region " IDisposable Support "

    ' このコードは、破棄可能パターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        ' Tells the garbage collector not to finalize this instance after explicit disposal.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
