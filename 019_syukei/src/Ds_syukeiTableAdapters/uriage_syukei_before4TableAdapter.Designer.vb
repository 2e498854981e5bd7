Namespace Ds_syukeiTableAdapters

    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True), _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class uriage_syukei_before4TableAdapter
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
            tableMapping.DataSetTable = "uriage_syukei_before4"
            tableMapping.ColumnMappings.Add("cd1", "cd1")
            tableMapping.ColumnMappings.Add("item1", "item1")
            tableMapping.ColumnMappings.Add("cd2", "cd2")
            tableMapping.ColumnMappings.Add("item2", "item2")
            tableMapping.ColumnMappings.Add("juryo", "juryo")
            tableMapping.ColumnMappings.Add("suryo", "suryo")
            tableMapping.ColumnMappings.Add("amount", "amount")
            tableMapping.ColumnMappings.Add("suryo_z", "suryo_z")
            tableMapping.ColumnMappings.Add("amount_z", "amount_z")
            tableMapping.ColumnMappings.Add("dt_name", "dt_name")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("dt_s", "dt_s1")
            tableMapping.ColumnMappings.Add("dt_e", "dt_e1")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAIConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(9) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd)), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd)), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd)), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd)), 0) AS amount_z, '受付日' AS dt_name, @dt_s AS dt_s, " & ChrW(13) & ChrW(10) &
                "                        @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1" & ChrW(13) & ChrW(10) &
                "                               WHERE             (den_toroku_dt BETWEEN @zen_dt_s AND @dt_e) AND (company_cd = @com)" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "UNION ALL" & ChrW(13) & ChrW(10) &
                "SELECT            '' AS Expr1, '' AS Expr2, 'zzzzzzzzzz' AS Expr3, '請求時値引' AS Expr4, 0 AS Expr5, 0 AS Expr6, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu.company_cd) AND (seikyu_no = t_seikyu.seikyu_no) AND (seikyu_reg_dt = t_seikyu.seikyu_reg_dt) AND (t_seikyu.company_cd = @com) AND (den_toroku_dt BETWEEN " & ChrW(13) & ChrW(10) &
                "                                                                                        @dt_s AND @dt_e))), 0) AS Expr7, 0 AS Expr8, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_3" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_3" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_3.company_cd) AND (seikyu_no = t_seikyu_3.seikyu_no) AND (seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt) AND (t_seikyu_3.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e))), 0) AS Expr9, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_company AS m_company_1" & ChrW(13) & ChrW(10) &
                "WHERE             (company_cd = @com) AND (ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_2" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_2" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_2.company_cd) AND (seikyu_no = t_seikyu_2.seikyu_no) AND (seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt) AND (t_seikyu_2.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @dt_s AND @dt_e))), 0) <> 0)" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd)), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_5.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd)), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd)), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd)), 0) AS amount_z, '発送日' AS dt_name, @dt_s AS dt_s," & ChrW(13) & ChrW(10) &
                "                         @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1" & ChrW(13) & ChrW(10) &
                "                               WHERE             (hasou_dt BETWEEN @zen_dt_s AND @dt_e) AND (company_cd = @com)" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "UNION ALL" & ChrW(13) & ChrW(10) &
                "SELECT            '' AS Expr1, '' AS Expr2, 'zzzzzzzzzz' AS Expr3, '請求時値引' AS Expr4, 0 AS Expr5, 0 AS Expr6, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy.seikyu_no, Buy.seikyu_reg_dt, Buy.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy.company_cd = t_seikyu.company_cd) AND (Buy.seikyu_no = t_seikyu.seikyu_no) AND (Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt) AND (t_seikyu.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e))), 0) AS Expr7, 0 AS Expr8, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_3" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_3.seikyu_no, Buy_3.seikyu_reg_dt, Buy_3.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail AS Buy_detail_3 ON Buy_3.company_cd = Buy_detail_3.company_cd AND Buy_3.Denno = Buy_detail_3.Denno AND Buy_3.den_toroku_dt = Buy_detail_3.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_3.company_cd = t_seikyu_3.company_cd) AND (Buy_3.seikyu_no = t_seikyu_3.seikyu_no) AND (Buy_3.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt) AND (t_seikyu_3.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e))), 0) AS Expr9, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_company AS m_company_1" & ChrW(13) & ChrW(10) &
                "WHERE             (company_cd = @com) AND (ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_2" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_2.seikyu_no, Buy_2.seikyu_reg_dt, Buy_2.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail AS Buy_detail_2 ON Buy_2.company_cd = Buy_detail_2.company_cd AND Buy_2.Denno = Buy_detail_2.Denno AND Buy_2.den_toroku_dt = Buy_detail_2.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_2.company_cd = t_seikyu_2.company_cd) AND (Buy_2.seikyu_no = t_seikyu_2.seikyu_no) AND (Buy_2.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt) AND (t_seikyu_2.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e))), 0) <> 0)" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT ISNULL(m_syohin.hinsyu_cd, '') AS cd1, ISNULL(m_hinsyu.hinsyu_name, '') AS item1," & ChrW(13) & ChrW(10) &
                "m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, '') AS item2, m_syohin.juryo, " & ChrW(13) & ChrW(10) &
                "ISNULL((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu.nyukin_kakutei_flg = '0')), 0) AS suryo, " & ChrW(13) & ChrW(10) &
                "ISNULL((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_5.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_5.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_5.nyukin_kakutei_flg = '0')), 0) AS amount, " & ChrW(13) & ChrW(10) &
                "ISNULL((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_3.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_3.nyukin_kakutei_flg = '0')), 0) AS suryo_z, " & ChrW(13) & ChrW(10) &
                "ISNULL((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_2.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_2.nyukin_kakutei_flg = '0')), 0) AS amount_z, " & ChrW(13) & ChrW(10) &
                "'発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM m_syohin LEFT OUTER JOIN m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND" & ChrW(13) & ChrW(10) &
                "m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd, m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.hasou_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (v_syohin_detail_1.hasou_dt IS NOT NULL) AND (Buy.seikyu_print_flg = '0') AND " & ChrW(13) & ChrW(10) &
                "                                                       (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu_1.nyukin_kakutei_flg = '0')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY ISNULL(m_syohin.hinsyu_cd, ''), ISNULL(m_hinsyu.hinsyu_name, ''), " & ChrW(13) & ChrW(10) &
                "m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, ''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu.nyukin_kakutei_flg = '1')), 0) AS suryo, " & ChrW(13) & ChrW(10) &
                "                        ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_5.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu_5.nyukin_kakutei_flg = '1')), 0) AS amount, " & ChrW(13) & ChrW(10) &
                "                        ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu_3.nyukin_kakutei_flg = '1')), 0) " & ChrW(13) & ChrW(10) &
                "                        AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu_2.nyukin_kakutei_flg = '1')), 0) " & ChrW(13) & ChrW(10) &
                "                        AS amount_z, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.hasou_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (t_seikyu_1.nyukin_kakutei_flg = '1')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "UNION ALL" & ChrW(13) & ChrW(10) &
                "SELECT            '' AS Expr1, '' AS Expr2, 'zzzzzzzzzz' AS Expr3, '請求時値引' AS Expr4, 0 AS Expr5, 0 AS Expr6, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_9" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_4.seikyu_no, Buy_4.seikyu_reg_dt, Buy_4.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_4 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail ON Buy_4.company_cd = Buy_detail.company_cd AND Buy_4.Denno = Buy_detail.Denno AND Buy_4.den_toroku_dt = Buy_detail.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_4.company_cd = t_seikyu_9.company_cd) AND (Buy_4.seikyu_no = t_seikyu_9.seikyu_no) AND (Buy_4.seikyu_reg_dt = t_seikyu_9.seikyu_reg_dt) AND (t_seikyu_9.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (t_seikyu_9.nyukin_kakutei_flg = '1'))), 0) AS Expr7, 0 AS Expr8, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_8" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_3.seikyu_no, Buy_3.seikyu_reg_dt, Buy_3.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail AS Buy_detail_3 ON Buy_3.company_cd = Buy_detail_3.company_cd AND Buy_3.Denno = Buy_detail_3.Denno AND Buy_3.den_toroku_dt = Buy_detail_3.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_3.company_cd = t_seikyu_8.company_cd) AND (Buy_3.seikyu_no = t_seikyu_8.seikyu_no) AND (Buy_3.seikyu_reg_dt = t_seikyu_8.seikyu_reg_dt) AND (t_seikyu_8.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (t_seikyu_8.nyukin_kakutei_flg = '1'))), 0) AS Expr9, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, " & ChrW(13) & ChrW(10) &
                "                        company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_company AS m_company_1" & ChrW(13) & ChrW(10) &
                "WHERE             (company_cd = @com) AND (ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_7" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_2.seikyu_no, Buy_2.seikyu_reg_dt, Buy_2.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail AS Buy_detail_2 ON Buy_2.company_cd = Buy_detail_2.company_cd AND Buy_2.Denno = Buy_detail_2.Denno AND Buy_2.den_toroku_dt = Buy_detail_2.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_2.company_cd = t_seikyu_7.company_cd) AND (Buy_2.seikyu_no = t_seikyu_7.seikyu_no) AND (Buy_2.seikyu_reg_dt = t_seikyu_7.seikyu_reg_dt) AND (t_seikyu_7.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e) AND (t_seikyu_7.nyukin_kakutei_flg = '1'))), 0) <> 0)" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu.nyukin_kakutei_flg = '0')), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_5.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_5.nyukin_kakutei_flg = '0')), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_3.nyukin_kakutei_flg = '0')), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (v_syohin_detail_2.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_2.nyukin_kakutei_flg = '0')), 0) AS amount_z, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.hasou_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (Buy.seikyu_print_flg <> '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu_1.nyukin_kakutei_flg = '0')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "UNION ALL" & ChrW(13) & ChrW(10) &
                "SELECT            '' AS Expr1, '' AS Expr2, 'zzzzzzzzzz' AS Expr3, '請求時値引' AS Expr4, 0 AS Expr5, 0 AS Expr6, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_9" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_4.seikyu_no, Buy_4.seikyu_reg_dt, Buy_4.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_4 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail ON Buy_4.company_cd = Buy_detail.company_cd AND Buy_4.Denno = Buy_detail.Denno AND Buy_4.den_toroku_dt = Buy_detail.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_4.company_cd = t_seikyu_9.company_cd) AND (Buy_4.seikyu_no = t_seikyu_9.seikyu_no) AND (Buy_4.seikyu_reg_dt = t_seikyu_9.seikyu_reg_dt) AND (t_seikyu_9.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e) AND (Buy_4.seikyu_print_flg <> '0') AND (t_seikyu_9.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                                                        t_seikyu_9.nyukin_kakutei_flg = '0'))), 0) AS Expr7, 0 AS Expr8, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_8" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_3.seikyu_no, Buy_3.seikyu_reg_dt, Buy_3.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail AS Buy_detail_3 ON Buy_3.company_cd = Buy_detail_3.company_cd AND Buy_3.Denno = Buy_detail_3.Denno AND Buy_3.den_toroku_dt = Buy_detail_3.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_3.company_cd = t_seikyu_8.company_cd) AND (Buy_3.seikyu_no = t_seikyu_8.seikyu_no) AND (Buy_3.seikyu_reg_dt = t_seikyu_8.seikyu_reg_dt) AND (t_seikyu_8.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail_3.hasou_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (Buy_3.seikyu_print_flg <> '0') AND (t_seikyu_8.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                                                        t_seikyu_8.nyukin_kakutei_flg = '0'))), 0) AS Expr9, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_company AS m_company_1" & ChrW(13) & ChrW(10) &
                "WHERE             (company_cd = @com) AND (ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_7" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            Buy_2.seikyu_no, Buy_2.seikyu_reg_dt, Buy_2.company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                                                        Buy_detail AS Buy_detail_2 ON Buy_2.company_cd = Buy_detail_2.company_cd AND Buy_2.Denno = Buy_detail_2.Denno AND Buy_2.den_toroku_dt = Buy_detail_2.den_toroku_dt" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (Buy_2.company_cd = t_seikyu_7.company_cd) AND (Buy_2.seikyu_no = t_seikyu_7.seikyu_no) AND (Buy_2.seikyu_reg_dt = t_seikyu_7.seikyu_reg_dt) AND (t_seikyu_7.company_cd = @com) " & ChrW(13) & ChrW(10) &
                "                                                                                        AND (Buy_detail_2.hasou_dt BETWEEN @dt_s AND @dt_e) AND (Buy_2.seikyu_print_flg <> '0') AND (t_seikyu_7.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                                                        t_seikyu_7.nyukin_kakutei_flg = '0'))), 0) <> 0)" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail.hasou_dt IS NOT NULL) AND (B.seikyu_print_flg = '0') " & ChrW(13) & ChrW(10) &
                "                                                         AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu.nyukin_kakutei_flg = '0')), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_5.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_5.nyukin_kakutei_flg = '0')), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_3.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_3.nyukin_kakutei_flg = '0')), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_2.hasou_dt IS NOT NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                         (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_2.nyukin_kakutei_flg = '0')), 0) AS amount_z, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.den_toroku_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (v_syohin_detail_1.hasou_dt IS NOT NULL) AND (Buy.seikyu_print_flg = '0') AND " & ChrW(13) & ChrW(10) &
                "                                                       (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu_1.nyukin_kakutei_flg = '0')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail.print_flg = '0') AND (v_syohin_detail.hasou_dt IS NULL) " & ChrW(13) & ChrW(10) &
                "                                                         AND (B.seikyu_print_flg = '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu.nyukin_kakutei_flg = '0')), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_5.print_flg = '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (v_syohin_detail_5.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_5.nyukin_kakutei_flg = '0')), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_3.print_flg = '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (v_syohin_detail_3.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_3.nyukin_kakutei_flg = '0')), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_2.print_flg = '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (v_syohin_detail_2.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_2.nyukin_kakutei_flg = '0')), 0) AS amount_z, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.den_toroku_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (v_syohin_detail_1.print_flg = '0') AND (v_syohin_detail_1.hasou_dt IS NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                       (Buy.seikyu_print_flg = '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu_1.nyukin_kakutei_flg = '0')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu.nyukin_kakutei_flg = '1')), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu_5.nyukin_kakutei_flg = '1')), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu_3.nyukin_kakutei_flg = '1')), 0) AS suryo_z, " & ChrW(13) & ChrW(10) &
                "                        ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (t_seikyu_2.nyukin_kakutei_flg = '1')), 0) AS amount_z, " & ChrW(13) & ChrW(10) &
                "                        '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.den_toroku_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (t_seikyu_1.nyukin_kakutei_flg = '1')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "UNION ALL" & ChrW(13) & ChrW(10) &
                "SELECT            '' AS Expr1, '' AS Expr2, 'zzzzzzzzzz' AS Expr3, '請求時値引' AS Expr4, 0 AS Expr5, 0 AS Expr6, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_9" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_4" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_9.company_cd) AND (seikyu_no = t_seikyu_9.seikyu_no) AND (seikyu_reg_dt = t_seikyu_9.seikyu_reg_dt) AND (t_seikyu_9.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (t_seikyu_9.nyukin_kakutei_flg = '1'))), 0) AS Expr7, 0 AS Expr8, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_8" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_3" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_8.company_cd) AND (seikyu_no = t_seikyu_8.seikyu_no) AND (seikyu_reg_dt = t_seikyu_8.seikyu_reg_dt) AND (t_seikyu_8.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (t_seikyu_8.nyukin_kakutei_flg = '1'))), 0) AS Expr9, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_company AS m_company_1" & ChrW(13) & ChrW(10) &
                "WHERE             (company_cd = @com) AND (ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_7" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_2" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_7.company_cd) AND (seikyu_no = t_seikyu_7.seikyu_no) AND (seikyu_reg_dt = t_seikyu_7.seikyu_reg_dt) AND (t_seikyu_7.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (t_seikyu_7.nyukin_kakutei_flg = '1'))), 0) <> 0)" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(8).Connection = Me.Connection
            Me._commandCollection(8).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail.print_flg = '1') AND (v_syohin_detail.hasou_dt IS NULL) " & ChrW(13) & ChrW(10) &
                "                                                         AND (B.seikyu_print_flg = '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu.nyukin_kakutei_flg = '0')), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_5.print_flg = '1') AND " & ChrW(13) & ChrW(10) &
                "                                                         (v_syohin_detail_5.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_5.nyukin_kakutei_flg = '0')), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_3.print_flg = '1') AND " & ChrW(13) & ChrW(10) &
                "                                                         (v_syohin_detail_3.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_3.nyukin_kakutei_flg = '0')), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (v_syohin_detail_2.print_flg = '1') AND " & ChrW(13) & ChrW(10) &
                "                                                         (v_syohin_detail_2.hasou_dt IS NULL) AND (B.seikyu_print_flg = '0') AND (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_2.nyukin_kakutei_flg = '0')), 0) AS amount_z, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.den_toroku_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (v_syohin_detail_1.print_flg = '1') AND (v_syohin_detail_1.hasou_dt IS NULL) AND " & ChrW(13) & ChrW(10) &
                "                                                       (Buy.seikyu_print_flg = '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu_1.nyukin_kakutei_flg = '0')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(9).Connection = Me.Connection
            Me._commandCollection(9).CommandText = "SELECT            ISNULL(m_syohin.hinsyu_cd, N'') AS cd1, ISNULL(m_hinsyu.hinsyu_name, N'') AS item1, m_syohin.syohin_cd AS cd2, ISNULL(m_syohin.syohin_name, N'') AS item2, m_syohin.juryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu ON B.company_cd = t_seikyu.company_cd AND B.seikyu_no = t_seikyu.seikyu_no AND B.seikyu_reg_dt = t_seikyu.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND (t_seikyu.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu.nyukin_kakutei_flg = '0')), 0) AS suryo, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_5.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_5 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_5.Denno = B.Denno AND v_syohin_detail_5.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_5.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_5 ON B.company_cd = t_seikyu_5.company_cd AND B.seikyu_no = t_seikyu_5.seikyu_no AND B.seikyu_reg_dt = t_seikyu_5.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_5.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu_5.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_5.nyukin_kakutei_flg = '0')), 0) AS amount, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_3.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_3 ON B.company_cd = t_seikyu_3.company_cd AND B.seikyu_no = t_seikyu_3.seikyu_no AND B.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu_3.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_3.nyukin_kakutei_flg = '0')), 0) AS suryo_z, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(v_syohin_detail_2.Syohin_amount1) AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              v_syohin_detail AS v_syohin_detail_2 INNER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         Buy AS B ON v_syohin_detail_2.Denno = B.Denno AND v_syohin_detail_2.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail_2.company_cd = B.company_cd LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu AS t_seikyu_2 ON B.company_cd = t_seikyu_2.company_cd AND B.seikyu_no = t_seikyu_2.seikyu_no AND B.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                                 WHERE             (B.company_cd = @com) AND (B.den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (v_syohin_detail_2.syohin_id1 = m_syohin.syohin_cd) AND (B.seikyu_print_flg <> '0') AND " & ChrW(13) & ChrW(10) &
                "                                                         (t_seikyu_2.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                         t_seikyu_2.nyukin_kakutei_flg = '0')), 0) AS amount_z, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, m_company.company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_syohin LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                        m_hinsyu ON m_syohin.company_cd = m_hinsyu.company_cd AND m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd CROSS JOIN" & ChrW(13) & ChrW(10) &
                "                        m_company" & ChrW(13) & ChrW(10) &
                "WHERE             (m_syohin.company_cd = @com) AND (m_syohin.syohin_cd IN" & ChrW(13) & ChrW(10) &
                "                            (SELECT            v_syohin_detail_1.syohin_id1" & ChrW(13) & ChrW(10) &
                "                               FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       Buy ON Buy.company_cd = v_syohin_detail_1.company_cd AND Buy.Denno = v_syohin_detail_1.Denno AND Buy.den_toroku_dt = v_syohin_detail_1.den_toroku_dt LEFT OUTER JOIN" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu AS t_seikyu_1 ON Buy.company_cd = t_seikyu_1.company_cd AND Buy.seikyu_no = t_seikyu_1.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt" & ChrW(13) & ChrW(10) &
                "                               WHERE             (v_syohin_detail_1.den_toroku_dt BETWEEN @zen_dt_s AND @dt_e) AND (v_syohin_detail_1.company_cd = @com) AND (Buy.seikyu_print_flg <> '0') AND (t_seikyu_1.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                       t_seikyu_1.nyukin_kakutei_flg = '0')" & ChrW(13) & ChrW(10) &
                "                               GROUP BY       v_syohin_detail_1.syohin_id1)) AND (m_company.company_cd = @com)" & ChrW(13) & ChrW(10) &
                "GROUP BY      ISNULL(m_syohin.hinsyu_cd, N''), ISNULL(m_hinsyu.hinsyu_name, N''), m_syohin.syohin_cd, ISNULL(m_syohin.syohin_name, N''), m_syohin.juryo, m_company.company_name" & ChrW(13) & ChrW(10) &
                "UNION ALL" & ChrW(13) & ChrW(10) &
                "SELECT            '' AS Expr1, '' AS Expr2, 'zzzzzzzzzz' AS Expr3, '請求時値引' AS Expr4, 0 AS Expr5, 0 AS Expr6, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_9" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_4" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_9.company_cd) AND (seikyu_no = t_seikyu_9.seikyu_no) AND (seikyu_reg_dt = t_seikyu_9.seikyu_reg_dt) AND (t_seikyu_9.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (seikyu_print_flg <> '0') AND (t_seikyu_9.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                                                        t_seikyu_9.nyukin_kakutei_flg = '0'))), 0) AS Expr7, 0 AS Expr8, ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_8" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_3" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_8.company_cd) AND (seikyu_no = t_seikyu_8.seikyu_no) AND (seikyu_reg_dt = t_seikyu_8.seikyu_reg_dt) AND (t_seikyu_8.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @zen_dt_s AND @zen_dt_e) AND (seikyu_print_flg <> '0') AND (t_seikyu_8.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                                                        t_seikyu_8.nyukin_kakutei_flg = '0'))), 0) AS Expr9, '受付日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, company_name" & ChrW(13) & ChrW(10) &
                "FROM              m_company AS m_company_1" & ChrW(13) & ChrW(10) &
                "WHERE             (company_cd = @com) AND (ISNULL" & ChrW(13) & ChrW(10) &
                "                            ((SELECT            SUM(nebiki_amount) * - 1 AS Expr1" & ChrW(13) & ChrW(10) &
                "                                 FROM              t_seikyu AS t_seikyu_7" & ChrW(13) & ChrW(10) &
                "                                 WHERE             EXISTS" & ChrW(13) & ChrW(10) &
                "                                                             (SELECT            seikyu_no, seikyu_reg_dt, company_cd" & ChrW(13) & ChrW(10) &
                "                                                                FROM              Buy AS Buy_2" & ChrW(13) & ChrW(10) &
                "                                                                WHERE             (company_cd = t_seikyu_7.company_cd) AND (seikyu_no = t_seikyu_7.seikyu_no) AND (seikyu_reg_dt = t_seikyu_7.seikyu_reg_dt) AND (t_seikyu_7.company_cd = @com) AND " & ChrW(13) & ChrW(10) &
                "                                                                                        (den_toroku_dt BETWEEN @dt_s AND @dt_e) AND (seikyu_print_flg <> '0') AND (t_seikyu_7.nyukin_kakutei_flg IS NULL OR" & ChrW(13) & ChrW(10) &
                "                                                                                        t_seikyu_7.nyukin_kakutei_flg = '0'))), 0) <> 0)" & ChrW(13) & ChrW(10) &
                "ORDER BY       cd1, cd2"
            Me._commandCollection(9).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zen_dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function FillSyoKgUketuke(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before4DataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetDataBy5(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before4DataTable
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetDataBy6(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before4DataTable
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetDataBy8(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before4DataTable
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetDataBy7(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before4DataTable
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
            If (zen_dt_s.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = True) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy2(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before4DataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before4DataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy4(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before4DataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy1(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before4DataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
        Public Overloads Overridable Function FillSyoKgUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before4DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
        Public Overloads Overridable Function GetDataBy3(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before4DataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before4DataTable = New Ds_syukei.uriage_syukei_before4DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set(ByVal value As Integer)
                For i As Integer = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
    End Class

End Namespace
