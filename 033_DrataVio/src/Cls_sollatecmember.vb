' Reads a company's three b2members columns from m_company and keeps them on the instance, exposed
' through read-write properties. SearchKey records the company code in shared global state first,
' then queries by that code and copies the columns into the fields. Callers should read the
' properties only after a True return, since the fields keep their previous values on failure.
Imports cmn.modMSSSql

Public Class Cls_sollatecmember
    Implements IDisposable

    ''' <summary>
    ''' These start as empty strings, so reads before any search return "" rather than Nothing.
    ''' </summary>
    Private sollatec_id_ As String = ""
    Private sollatec_pass_ As String = ""
    Private sollatec_eda_ As String = ""

    ''' <summary>
    ''' 会員マスター検索
    ''' </summary>
    ''' <param name="compcd"></param>
    ''' <returns>True: 検索成功, False: 検索失敗 </returns>
    ''' <remarks></remarks>
    Public Function SearchKey(ByVal compcd As String) As Boolean

        ' This is stored before the query runs, so the global keeps this code even when the search
        ' then fails or finds no row.
        Mod_variable.ClsGloval.gs_company = compcd

        Dim sqlstr As String
        Dim ds As New DataSet()
        ' Single quotes in compcd are doubled so the value stays inside the SQL string literal.
        sqlstr = "SELECT b2members_id, b2members_eda, b2members_pass From m_company " _
               & "Where Company_cd = '" & Replace(compcd, "'", "''") & "' "
        If Not MySqlSelect(sqlstr, ds, True) Then
            Return False
        End If

        Try
            If ds.Tables(0).Rows.Count = 0 Then
                Return False
            End If

            ' With several matching rows, the last one's values remain. A null column converts to
            ' an empty string, which VB's <> treats as equal to vbNullString, so it takes the else
            ' branch and still stores an empty string.
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr("b2members_id").ToString <> vbNullString Then
                    sollatec_id_ = dr("b2members_id").ToString
                Else
                    sollatec_id_ = ""
                End If
                If dr("b2members_pass").ToString <> vbNullString Then
                    sollatec_pass_ = dr("b2members_pass").ToString
                Else
                    sollatec_pass_ = ""
                End If
                If dr("b2members_eda").ToString <> vbNullString Then
                    sollatec_eda_ = dr("b2members_eda").ToString
                Else
                    sollatec_eda_ = ""
                End If

            Next

        Catch ex As Exception
            ' Errors while reading the result are shown to the user and reported as False rather
            ' than raised.
            MsgBox(ex.Message)
            Return False
        End Try

        Return True

    End Function

    Public Property sollatec_id As String
        Get
            Return sollatec_id_
        End Get
        Set(ByVal Value As String)
            sollatec_id_ = Value
        End Set
    End Property
    Public Property sollatec_pass As String
        Get
            Return sollatec_pass_
        End Get
        Set(ByVal Value As String)
            sollatec_pass_ = Value
        End Set
    End Property
    Public Property sollatec_eda As String
        Get
            Return sollatec_eda_
        End Get
        Set(ByVal Value As String)
            sollatec_eda_ = Value
        End Set
    End Property

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Nothing is held to release, so disposing only sets the flag, and repeat calls have no
        ' further effect.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) ルーチンに記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
