Namespace DsListTableAdapters

    ''' <summary>
    ''' Fills its table for the part's reports.
    ''' </summary>
    Public Class IraiTodokeMeiboTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        Private _command As Global.System.Data.SqlClient.SqlCommand
        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Public Property ClearBeforeFill As Boolean = True

        Private ReadOnly Property Command() As Global.System.Data.SqlClient.SqlCommand
            Get
                If Me._command Is Nothing Then
                    Me._command = New Global.System.Data.SqlClient.SqlCommand("SELECT Customer_a.Customer_id AS irai_di, Customer_a.Customer_name AS irai_name, Customer_a.Customer_kana AS irai_kana, Customer_a.Customer_zip AS irai_zip, " &
                        "Customer_a.Customer_add1 AS irai_add1, Customer_a.Customer_add2 AS irai_add2, Customer_a.Customer_add3 AS irai_add3, Customer_a.Customer_tel AS irai_tel, " &
                        "Customer_a.Customer_fax AS irai_fax, Customer_a.Customer_tyukai AS irai_tyukai, Customer_a.cust_memo AS irai_memo, Customer_a.cust_memo2 AS irai_memo2, " &
                        "Customer_a.Customer_name2 AS irai_name2, Customer_a.koshin_dt AS irai_koshin, Combination.Todoke_id AS todoke_id, Customer_b.Customer_name AS todoke_name, " &
                        "Customer_b.Customer_kana AS todoke_kana, Customer_b.Customer_zip AS todoke_zip, Customer_b.Customer_add1 AS todoke_add1, Customer_b.Customer_add2 AS todoke_add2, " &
                        "Customer_b.Customer_add3 AS todoke_add3, Customer_b.Customer_tel AS todoke_tel, Customer_b.Customer_fax AS todoke_fax, Customer_b.cust_memo AS todoke_memo1, " &
                        "Customer_b.cust_memo2 AS todoke_memo2, Customer_b.Customer_name2 AS todoke_name2, Customer_b.koshin_dt AS todoke_koshin " &
                        "FROM w_cust_print INNER JOIN Customer AS Customer_a ON w_cust_print.company_cd = Customer_a.company_cd AND w_cust_print.Customer_id = Customer_a.Customer_id " &
                        "LEFT OUTER JOIN Combination ON w_cust_print.company_cd = Combination.company_cd AND w_cust_print.Customer_id = Combination.Irainin_id " &
                        "LEFT OUTER JOIN Customer AS Customer_b ON Combination.company_cd = Customer_b.company_cd AND Combination.Todoke_id = Customer_b.Customer_id " &
                        "WHERE w_cust_print.company_cd = @com AND w_cust_print.kbn = @kbn AND w_cust_print.sysuser = SYSTEM_USER " &
                        "ORDER BY w_cust_print.autoid, Customer_a.Customer_kana, todoke_kana, Combination.Todoke_id", Me.Connection)
                End If
                Return Me._command
            End Get
        End Property

        Public Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If Me._connection Is Nothing Then
                    Me._connection = New Global.System.Data.SqlClient.SqlConnection(My.MySettings.Default.TAKUHAIConnectionString)
                End If
                Return Me._connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                Me._connection = value
                Me.Command.Connection = value
            End Set
        End Property

        Public Property CommandTimeout() As Integer
            Get
                Return Me.Command.CommandTimeout
            End Get
            Set(value As Integer)
                Me.Command.CommandTimeout = value
            End Set
        End Property

        Public Overridable Function Fill(ByVal dataTable As DsList.IraiTodokeMeiboDataTable, ByVal com As String, ByVal kbn As String) As Integer
            Me.Command.Parameters.Clear()
            Me.Command.Parameters.AddWithValue("@com", com)
            Me.Command.Parameters.AddWithValue("@kbn", kbn)
            If Me.ClearBeforeFill Then dataTable.Clear()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter(Me.Command)
            Return Me._adapter.Fill(dataTable)
        End Function
    End Class

End Namespace
