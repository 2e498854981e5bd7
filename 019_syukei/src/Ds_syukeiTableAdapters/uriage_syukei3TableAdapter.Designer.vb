Option Strict Off
Option Explicit On

Namespace Ds_syukeiTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True), _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner" & _
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class uriage_syukei3TableAdapter
        Inherits Global.System.ComponentModel.Component

        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Private _transaction As Global.System.Data.SqlClient.SqlTransaction

        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

        Private _clearBeforeFill As Boolean

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlConnection)
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlTransaction)
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "uriage_syukei3"
            tableMapping.ColumnMappings.Add("item1", "item1")
            tableMapping.ColumnMappings.Add("kaisu", "kaisu")
            tableMapping.ColumnMappings.Add("hasonin", "hasonin")
            tableMapping.ColumnMappings.Add("suryo", "suryo")
            tableMapping.ColumnMappings.Add("amount", "amount")
            tableMapping.ColumnMappings.Add("soryo", "soryo")
            tableMapping.ColumnMappings.Add("title", "title")
            tableMapping.ColumnMappings.Add("dt_name", "dt_name")
            tableMapping.ColumnMappings.Add("item_name1", "item_name1")
            tableMapping.ColumnMappings.Add("kaisu_name", "kaisu_name")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("dt_s", "dt_s")
            tableMapping.ColumnMappings.Add("dt_e", "dt_e")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAIConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(10) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            t.Customer_name AS item1, SUM(t.kaisu) AS kaisu, SUM(t.hasonin) AS hasonin, SUM(t.suryo) AS suryo, SUM(t.amount) AS amount, SUM(t.soryo) AS soryo, " & vbCrLf & _
                "                        '依頼主別売上集計表' AS title, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, 'お客様名' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_name, Customer_id, Customer_kana," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt" & vbCrLf & _
                "                                                        WHERE             (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id)) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND " & vbCrLf & _
                "                                                                                v_syohin_detail.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND " & vbCrLf & _
                "                                                                                v_syohin_detail_3.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND " & vbCrLf & _
                "                                                                                v_syohin_detail_2.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND " & vbCrLf & _
                "                                                                                v_syohin_detail_1.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Customer_id" & vbCrLf & _
                "                                                        FROM              Buy" & vbCrLf & _
                "                                                        WHERE             (den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (company_cd = @com)" & vbCrLf & _
                "                                                        GROUP BY       Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, Customer_kana" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer_1.Customer_name, Customer_1.Customer_id, Customer_1.Customer_kana, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s INNER JOIN" & vbCrLf & _
                "                                                                                                               Buy AS b ON s.company_cd = b.company_cd AND s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no" & vbCrLf & _
                "                                                                                       WHERE             (t_seikyu_3.company_cd = s.company_cd) AND (t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt) AND " & vbCrLf & _
                "                                                                                                               (t_seikyu_3.seikyu_no = s.seikyu_no) AND (Customer_1.Customer_id = s.seikyu_cd) AND (s.company_cd = @com) AND " & vbCrLf & _
                "                                                                                                               (b.company_cd = @com) AND (b.den_toroku_dt BETWEEN @dt_s AND @dt_e))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer AS Customer_1 INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON Customer_1.company_cd = t_seikyu.company_cd AND Customer_1.Customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 Buy AS Buy_1 ON Buy_1.company_cd = t_seikyu.company_cd AND Buy_1.seikyu_no = t_seikyu.seikyu_no AND Buy_1.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy_1.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy_1.company_cd = @com) AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer_1.Customer_id, Customer_1.Customer_name, Customer_1.Customer_kana) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t.Customer_name, t.Customer_id, m_company.company_name, t.Customer_kana" & vbCrLf & _
                "ORDER BY       t.Customer_kana, t.Customer_id"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT            t .cust_bunrui AS item1, SUM(t .kaisu) AS kaisu, SUM(t .hasonin) AS hasonin, SUM(t .suryo) AS suryo, SUM(t .amount) AS amount, SUM(t .soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '発送日' AS dt_name, " & vbCrLf & _
                "                        @dt_s AS dt_s, @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id)) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (v_syohin_detail_3.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_1.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            b.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy AS b INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (b.company_cd = @com)" & vbCrLf & _
                "                                                        GROUP BY       b.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, N'')" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(t_seikyu_3.nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s, Buy AS b, Buy_detail AS bd" & vbCrLf & _
                "                                                                                       WHERE             t_seikyu_3.company_cd = s.company_cd AND t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt AND t_seikyu_3.seikyu_no = s.seikyu_no AND s.company_cd = b.company_cd AND " & vbCrLf & _
                "                                                                                                               s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no AND b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt AND" & vbCrLf & _
                "                                                                                                                Customer.Customer_id = s.seikyu_cd AND (s.company_cd = @com) AND (b.company_cd = @com) AND (bd.hasou_dt BETWEEN @dt_s AND @dt_e))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON customer.company_cd = t_seikyu.company_cd AND customer.customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt INNER JOIN" & vbCrLf & _
                "                                                 Buy_detail ON buy.company_cd = Buy_detail.company_cd AND buy.Denno = Buy_detail.Denno AND buy.den_toroku_dt = Buy_detail.den_toroku_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t .cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT            t.cust_bunrui AS item1, SUM(t.kaisu) AS kaisu, SUM(t.hasonin) AS hasonin, SUM(t.suryo) AS suryo, SUM(t.amount) AS amount, SUM(t.soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '発送日' AS dt_name, @dt_s AS dt_s, " & vbCrLf & _
                "                        @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, '') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (bd.hasou_dt IS NOT NULL) AND (B.seikyu_print_flg = '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu.nyukin_kakutei_flg = '0')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_5.nyukin_kakutei_flg = '0')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (v_syohin_detail_3.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_3.hasou_dt IS NOT NULL)" & vbCrLf & _
                "                                                                                 AND (B.seikyu_print_flg = '0') AND (t_seikyu_4.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_4.nyukin_kakutei_flg = '0')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_2.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_3.nyukin_kakutei_flg = '0')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_1.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_1.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_2.nyukin_kakutei_flg = '0')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            b.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy AS b INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON b.company_cd = t_seikyu_1.company_cd AND b.seikyu_no = t_seikyu_1.seikyu_no AND b.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (b.company_cd = @com) AND (bd.hasou_dt IS NOT NULL) AND (b.seikyu_print_flg = '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_1.nyukin_kakutei_flg = '0')" & vbCrLf & _
                "                                                        GROUP BY       b.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, '')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t.cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT            t .cust_bunrui AS item1, SUM(t .kaisu) AS kaisu, SUM(t .hasonin) AS hasonin, SUM(t .suryo) AS suryo, SUM(t .amount) AS amount, SUM(t .soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '発送日' AS dt_name, " & vbCrLf & _
                "                        @dt_s AS dt_s, @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (t_seikyu.nyukin_kakutei_flg = '1')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_5.nyukin_kakutei_flg = '1')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (v_syohin_detail_3.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_4.nyukin_kakutei_flg = '1')) " & vbCrLf & _
                "                                                 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_3.nyukin_kakutei_flg = '1')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_1.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_2.nyukin_kakutei_flg = '1')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            b.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy AS b INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON b.company_cd = t_seikyu_1.company_cd AND b.seikyu_no = t_seikyu_1.seikyu_no AND b.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (b.company_cd = @com) AND (t_seikyu_1.nyukin_kakutei_flg = '1')" & vbCrLf & _
                "                                                        GROUP BY       b.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, N'')" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(t_seikyu_3.nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s, Buy AS b, Buy_detail AS bd" & vbCrLf & _
                "                                                                                       WHERE             t_seikyu_3.company_cd = s.company_cd AND t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt AND t_seikyu_3.seikyu_no = s.seikyu_no AND s.company_cd = b.company_cd AND " & vbCrLf & _
                "                                                                                                               s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no AND b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt AND" & vbCrLf & _
                "                                                                                                                Customer.Customer_id = s.seikyu_cd AND (s.company_cd = @com) AND (b.company_cd = @com) AND (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND " & vbCrLf & _
                "                                                                                                               (s.nyukin_kakutei_flg = '1'))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON customer.company_cd = t_seikyu.company_cd AND customer.customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt INNER JOIN" & vbCrLf & _
                "                                                 Buy_detail ON buy.company_cd = Buy_detail.company_cd AND buy.Denno = Buy_detail.Denno AND buy.den_toroku_dt = Buy_detail.den_toroku_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (t_seikyu.nyukin_kakutei_flg = '1') AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t .cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT            t .cust_bunrui AS item1, SUM(t .kaisu) AS kaisu, SUM(t .hasonin) AS hasonin, SUM(t .suryo) AS suryo, SUM(t .amount) AS amount, SUM(t .soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '発送日' AS dt_name, " & vbCrLf & _
                "                        @dt_s AS dt_s, @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (B.seikyu_print_flg <> '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu.nyukin_kakutei_flg = '0')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_5.nyukin_kakutei_flg = '0')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (v_syohin_detail_3.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_4.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_4.nyukin_kakutei_flg = '0')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_3.nyukin_kakutei_flg = '0')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (v_syohin_detail_1.hasou_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_2.nyukin_kakutei_flg = '0')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            b.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy AS b INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON b.company_cd = t_seikyu_1.company_cd AND b.seikyu_no = t_seikyu_1.seikyu_no AND b.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (b.company_cd = @com) AND (b.seikyu_print_flg <> '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_1.nyukin_kakutei_flg = '0')" & vbCrLf & _
                "                                                        GROUP BY       b.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, N'')" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(t_seikyu_3.nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s, Buy AS b, Buy_detail AS bd" & vbCrLf & _
                "                                                                                       WHERE             t_seikyu_3.company_cd = s.company_cd AND t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt AND t_seikyu_3.seikyu_no = s.seikyu_no AND s.company_cd = b.company_cd AND " & vbCrLf & _
                "                                                                                                               s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no AND b.company_cd = bd.company_cd AND b.Denno = bd.Denno AND b.den_toroku_dt = bd.den_toroku_dt AND" & vbCrLf & _
                "                                                                                                                Customer.Customer_id = s.seikyu_cd AND (s.company_cd = @com) AND (b.company_cd = @com) AND (bd.hasou_dt BETWEEN @dt_s AND @dt_e) AND (b.seikyu_print_flg <> '0') " & vbCrLf & _
                "                                                                                                               AND (s.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                                               s.nyukin_kakutei_flg = '0'))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON customer.company_cd = t_seikyu.company_cd AND customer.customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt INNER JOIN" & vbCrLf & _
                "                                                 Buy_detail ON buy.company_cd = Buy_detail.company_cd AND buy.Denno = Buy_detail.Denno AND buy.den_toroku_dt = Buy_detail.den_toroku_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (Buy.seikyu_print_flg <> '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                 t_seikyu.nyukin_kakutei_flg = '0') AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t .cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT            t .cust_bunrui AS item1, SUM(t .kaisu) AS kaisu, SUM(t .hasonin) AS hasonin, SUM(t .suryo) AS suryo, SUM(t .amount) AS amount, SUM(t .soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '受付日' AS dt_name, " & vbCrLf & _
                "                        @dt_s AS dt_s, @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id)) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id)) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Buy.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com)" & vbCrLf & _
                "                                                        GROUP BY       Buy.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, N'')" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(t_seikyu_3.nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s, Buy AS b" & vbCrLf & _
                "                                                                                       WHERE             t_seikyu_3.company_cd = s.company_cd AND t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt AND t_seikyu_3.seikyu_no = s.seikyu_no AND s.company_cd = b.company_cd AND " & vbCrLf & _
                "                                                                                                               s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no AND Customer.Customer_id = s.seikyu_cd AND (s.company_cd = @com) AND (b.company_cd = @com) AND " & vbCrLf & _
                "                                                                                                               (b.den_toroku_dt BETWEEN @dt_s AND @dt_e))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON customer.company_cd = t_seikyu.company_cd AND customer.customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t .cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT            t.cust_bunrui AS item1, SUM(t.kaisu) AS kaisu, SUM(t.hasonin) AS hasonin, SUM(t.suryo) AS suryo, SUM(t.amount) AS amount, SUM(t.soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '受付日' AS dt_name, @dt_s AS dt_s, " & vbCrLf & _
                "                        @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, '') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (bd.hasou_dt IS NOT NULL) AND (B.seikyu_print_flg = '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu.nyukin_kakutei_flg = '0')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_5.nyukin_kakutei_flg = '0')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_3.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_4.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_4.nyukin_kakutei_flg = '0')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_2.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_3.nyukin_kakutei_flg = '0')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_1.hasou_dt IS NOT NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_2.nyukin_kakutei_flg = '0')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Buy.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (Buy_detail.hasou_dt IS NOT NULL) AND (Buy.seikyu_print_flg = '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_1.nyukin_kakutei_flg = '0')" & vbCrLf & _
                "                                                        GROUP BY       Buy.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, '')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t.cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT            t.cust_bunrui AS item1, SUM(t.kaisu) AS kaisu, SUM(t.hasonin) AS hasonin, SUM(t.suryo) AS suryo, SUM(t.amount) AS amount, SUM(t.soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '受付日' AS dt_name, @dt_s AS dt_s, " & vbCrLf & _
                "                        @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, '') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (bd.print_flg = '0') AND (bd.hasou_dt IS NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu.nyukin_kakutei_flg = '0')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail.print_flg = '0') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_5.nyukin_kakutei_flg = '0')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_3.print_flg = '0') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail_3.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_4.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_4.nyukin_kakutei_flg = '0')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_2.print_flg = '0') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail_2.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_3.nyukin_kakutei_flg = '0')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_1.print_flg = '0') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail_1.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_2.nyukin_kakutei_flg = '0')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Buy.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (Buy_detail.print_flg = '0') AND (Buy_detail.hasou_dt IS NULL) AND (Buy.seikyu_print_flg = '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_1.nyukin_kakutei_flg = '0')" & vbCrLf & _
                "                                                        GROUP BY       Buy.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, '')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t.cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(8).Connection = Me.Connection
            Me._commandCollection(8).CommandText = "SELECT            t .cust_bunrui AS item1, SUM(t .kaisu) AS kaisu, SUM(t .hasonin) AS hasonin, SUM(t .suryo) AS suryo, SUM(t .amount) AS amount, SUM(t .soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '受付日' AS dt_name, " & vbCrLf & _
                "                        @dt_s AS dt_s, @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (t_seikyu.nyukin_kakutei_flg = '1')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_5.nyukin_kakutei_flg = '1')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_4.nyukin_kakutei_flg = '1')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_3.nyukin_kakutei_flg = '1')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (t_seikyu_2.nyukin_kakutei_flg = '1')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Buy.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (t_seikyu_1.nyukin_kakutei_flg = '1')" & vbCrLf & _
                "                                                        GROUP BY       Buy.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, N'')" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(t_seikyu_3.nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s, Buy AS b" & vbCrLf & _
                "                                                                                       WHERE             t_seikyu_3.company_cd = s.company_cd AND t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt AND t_seikyu_3.seikyu_no = s.seikyu_no AND s.company_cd = b.company_cd AND " & vbCrLf & _
                "                                                                                                               s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no AND Customer.Customer_id = s.seikyu_cd AND (s.company_cd = @com) AND (b.company_cd = @com) AND " & vbCrLf & _
                "                                                                                                               (b.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (s.nyukin_kakutei_flg = '1'))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON customer.company_cd = t_seikyu.company_cd AND customer.customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (t_seikyu.nyukin_kakutei_flg = '1') AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t .cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(9).Connection = Me.Connection
            Me._commandCollection(9).CommandText = "SELECT            t.cust_bunrui AS item1, SUM(t.kaisu) AS kaisu, SUM(t.hasonin) AS hasonin, SUM(t.suryo) AS suryo, SUM(t.amount) AS amount, SUM(t.soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '受付日' AS dt_name, @dt_s AS dt_s, " & vbCrLf & _
                "                        @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, '') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (bd.print_flg = '1') AND (bd.hasou_dt IS NULL) AND " & vbCrLf & _
                "                                                                                (B.seikyu_print_flg = '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu.nyukin_kakutei_flg = '0')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail.print_flg = '1') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_5.nyukin_kakutei_flg = '0')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_3.print_flg = '1') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail_3.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_4.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_4.nyukin_kakutei_flg = '0')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_2.print_flg = '1') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail_2.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_3.nyukin_kakutei_flg = '0')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (v_syohin_detail_1.print_flg = '1') AND " & vbCrLf & _
                "                                                                                (v_syohin_detail_1.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_2.nyukin_kakutei_flg = '0')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Buy.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (Buy_detail.print_flg = '1') AND (Buy_detail.hasou_dt IS NULL) AND (Buy.seikyu_print_flg = '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_1.nyukin_kakutei_flg = '0')" & vbCrLf & _
                "                                                        GROUP BY       Buy.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, '')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t.cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(9).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(10) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(10).Connection = Me.Connection
            Me._commandCollection(10).CommandText = "SELECT            t .cust_bunrui AS item1, SUM(t .kaisu) AS kaisu, SUM(t .hasonin) AS hasonin, SUM(t .suryo) AS suryo, SUM(t .amount) AS amount, SUM(t .soryo) AS soryo, 'お客様分類2別売上集計表' AS title, '受付日' AS dt_name, " & vbCrLf & _
                "                        @dt_s AS dt_s, @dt_e AS dt_e, 'お客様分類2' AS item_name1, '購入回数' AS kaisu_name, m_company.company_name" & vbCrLf & _
                "FROM              (SELECT            Customer_id, Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT B.Denno) AS Expr1" & vbCrLf & _
                "                                                        FROM              Buy AS B INNER JOIN" & vbCrLf & _
                "                                                                                Buy_detail AS bd ON B.company_cd = bd.company_cd AND B.Denno = bd.Denno AND B.den_toroku_dt = bd.den_toroku_dt LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (bd.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.company_cd = @com) AND (Customer.Customer_id = B.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu.nyukin_kakutei_flg = '0')) AS kaisu," & vbCrLf & _
                "                                                     (SELECT            COUNT(DISTINCT v_syohin_detail.Customer_id) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_5.nyukin_kakutei_flg = '0')) AS hasonin," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_4 ON B.company_cd = t_seikyu_4.company_cd AND B.seikyu_no = t_seikyu_4.seikyu_no AND B.seikyu_reg_dt = t_seikyu_4.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_4.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_4.nyukin_kakutei_flg = '0')) AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_3.nyukin_kakutei_flg = '0')) AS amount," & vbCrLf & _
                "                                                     (SELECT            SUM(v_syohin_detail_1.Soryo) AS Expr1" & vbCrLf & _
                "                                                        FROM              v_syohin_detail AS v_syohin_detail_1 INNER JOIN" & vbCrLf & _
                "                                                                                Buy AS B ON v_syohin_detail_1.Denno = B.Denno AND v_syohin_detail_1.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_1.company_cd = B.company_cd LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (B.Customer_id = Customer.Customer_id) AND (B.seikyu_print_flg <> '0') AND " & vbCrLf & _
                "                                                                                (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_2.nyukin_kakutei_flg = '0')) AS soryo" & vbCrLf & _
                "                         FROM              Customer" & vbCrLf & _
                "                         WHERE             (company_cd = @com) AND (Customer_id IN" & vbCrLf & _
                "                                                     (SELECT            Buy.Customer_id" & vbCrLf & _
                "                                                        FROM              Buy LEFT OUTER JOIN" & vbCrLf & _
                "                                                                                t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & vbCrLf & _
                "                                                        WHERE             (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (Buy.seikyu_print_flg <> '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                t_seikyu_1.nyukin_kakutei_flg = '0')" & vbCrLf & _
                "                                                        GROUP BY       Buy.Customer_id))" & vbCrLf & _
                "                         GROUP BY      Customer_id, Customer_name, ISNULL(cust_bunrui2, N'')" & vbCrLf & _
                "                         UNION ALL" & vbCrLf & _
                "                         SELECT            Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'') AS cust_bunrui, 0 AS kaisu, 0 AS hasonin, 0 AS suryo," & vbCrLf & _
                "                                                     (SELECT            SUM(t_seikyu_3.nebiki_amount) * - 1 AS Expr1" & vbCrLf & _
                "                                                        FROM              t_seikyu AS t_seikyu_3" & vbCrLf & _
                "                                                        WHERE             EXISTS" & vbCrLf & _
                "                                                                                    (SELECT            s.seikyu_no, s.seikyu_reg_dt, s.company_cd" & vbCrLf & _
                "                                                                                       FROM              t_seikyu AS s, Buy AS b" & vbCrLf & _
                "                                                                                       WHERE             t_seikyu_3.company_cd = s.company_cd AND t_seikyu_3.seikyu_reg_dt = s.seikyu_reg_dt AND t_seikyu_3.seikyu_no = s.seikyu_no AND s.company_cd = b.company_cd AND " & vbCrLf & _
                "                                                                                                               s.seikyu_reg_dt = b.seikyu_reg_dt AND s.seikyu_no = b.seikyu_no AND Customer.Customer_id = s.seikyu_cd AND (s.company_cd = @com) AND (b.company_cd = @com) AND " & vbCrLf & _
                "                                                                                                               (b.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (b.seikyu_print_flg <> '0') AND (s.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                                                                               s.nyukin_kakutei_flg = '0'))) AS amount, 0 AS soryo" & vbCrLf & _
                "                         FROM              Customer INNER JOIN" & vbCrLf & _
                "                                                 t_seikyu ON customer.company_cd = t_seikyu.company_cd AND customer.customer_id = t_seikyu.seikyu_cd INNER JOIN" & vbCrLf & _
                "                                                 buy ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & vbCrLf & _
                "                         WHERE             (t_seikyu.company_cd = @com) AND (Buy.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (Buy.company_cd = @com) AND (Buy.seikyu_print_flg <> '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & vbCrLf & _
                "                                                 t_seikyu.nyukin_kakutei_flg = '0') AND (t_seikyu.nebiki_amount <> 0)" & vbCrLf & _
                "                         GROUP BY      Customer.Customer_id, Customer.Customer_name, ISNULL(cust_bunrui2, N'')) AS t CROSS JOIN" & vbCrLf & _
                "                        m_company" & vbCrLf & _
                "WHERE             (m_company.company_cd = @com)" & vbCrLf & _
                "GROUP BY      t .cust_bunrui, m_company.company_name" & vbCrLf & _
                "ORDER BY       item1"
            Me._commandCollection(10).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function FillIraiUketuke(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2Hassou(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy6(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2HassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy7(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2HassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy9(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2HassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy8(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2Uketuke(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2UketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy3(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2UketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy1(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2UketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy5(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2UketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy2(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillCBun2UketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei3DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy4(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei3DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei3DataTable = New Ds_syukei.uriage_syukei3DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
    End Class

End Namespace
