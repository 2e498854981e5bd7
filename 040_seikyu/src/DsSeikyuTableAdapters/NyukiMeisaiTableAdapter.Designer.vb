Namespace DsSeikyuTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class NyukiMeisaiTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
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
                Dim i AS Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i AS Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "NyukiMeisai"
            tableMapping.ColumnMappings.Add("seikyu_no", "seikyu_no")
            tableMapping.ColumnMappings.Add("seikyu_cd", "seikyu_cd")
            tableMapping.ColumnMappings.Add("Customer_kana", "Customer_kana")
            tableMapping.ColumnMappings.Add("Customer_name", "Customer_name")
            tableMapping.ColumnMappings.Add("seikyu_dt", "seikyu_dt")
            tableMapping.ColumnMappings.Add("nyukin_kakutei_flg", "nyukin_kakutei_flg")
            tableMapping.ColumnMappings.Add("nyukin_cd", "nyukin_cd")
            tableMapping.ColumnMappings.Add("nyukin_dt", "nyukin_dt")
            tableMapping.ColumnMappings.Add("nyukin_amount", "nyukin_amount")
            tableMapping.ColumnMappings.Add("nyukin_name", "nyukin_name")
            tableMapping.ColumnMappings.Add("seikyu_amount", "seikyu_amount")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("row_no", "row_no")
            tableMapping.ColumnMappings.Add("meisaisu", "meisaisu")
            tableMapping.ColumnMappings.Add("seikyu_reg_dt", "seikyu_reg_dt")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAIConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            Customer.Customer_kana, t_seikyu.seikyu_no, t_seikyu.nyukin_dt, t_seikyu.nyukin_cd, 0 AS row_no, t_seikyu.seikyu_cd, Customer.Customer_name, t_seikyu.seikyu_dt, t_seikyu.nyukin_kakutei_flg, Nyukin.nyukin_name, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_seikyu.nyukin_amount, t_seikyu.seikyu_reg_dt, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail.Syohin_amount1, 0) + ISNULL(Buy_detail.Syohin_amount2, 0) + ISNULL(Buy_detail.Syohin_amount3, 0)) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_seikyu AS s ON Buy.company_cd = s.company_cd AND Buy.seikyu_no = s.seikyu_no AND Buy.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)) +" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            SUM(Buy_detail_3.Soryo) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              Buy AS Buy_3 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       t_seikyu AS s ON Buy_3.company_cd = s.company_cd AND Buy_3.seikyu_no = s.seikyu_no AND Buy_3.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       Buy_detail AS Buy_detail_3 ON Buy_3.company_cd = Buy_detail_3.company_cd AND Buy_3.Denno = Buy_detail_3.Denno AND Buy_3.den_toroku_dt = Buy_detail_3.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)), 0) - ISNULL(t_seikyu.nebiki_amount, 0) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        + CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, (CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail.Syohin_amount1, 0) + ISNULL(Buy_detail.Syohin_amount2, 0) + ISNULL(Buy_detail.Syohin_amount3, 0))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)), 0) AS numeric(15, 3)) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        + CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(Buy_detail.Soryo)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)), 0) AS numeric(15, 3)) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        - CAST(ISNULL(t_seikyu.nebiki_amount, 0) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END AS seikyu_amount, m_company.company_name," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            COUNT(*) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              t_nyukin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (t_seikyu.company_cd = company_cd) AND (t_seikyu.seikyu_no = seikyu_no) AND (t_seikyu.seikyu_reg_dt = seikyu_reg_dt)) AS meisaisu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              w_nyukin INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_seikyu ON w_nyukin.company_cd = t_seikyu.company_cd AND w_nyukin.seikyu_no = t_seikyu.seikyu_no AND w_nyukin.seikyu_reg_dt = t_seikyu.seikyu_reg_dt LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Nyukin ON Nyukin.nyukin_cd = t_seikyu.nyukin_cd AND Nyukin.company_cd = t_seikyu.company_cd CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_company" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (m_company.company_cd = @com) AND (w_nyukin.company_cd = @com) AND (w_nyukin.sysuser = SYSTEM_USER) AND (NOT EXISTS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            company_cd, seikyu_no, seikyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              t_nyukin AS t_nyukin_3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (t_seikyu.company_cd = company_cd) AND (t_seikyu.seikyu_no = seikyu_no) AND (t_seikyu.seikyu_reg_dt = seikyu_reg_dt)))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "SELECT            Customer_1.Customer_kana, t_seikyu_1.seikyu_no, t_nyukin_1.nyukin_dt, t_nyukin_1.nyukin_cd, t_nyukin_1.row_no, t_seikyu_1.seikyu_cd, Customer_1.Customer_name, t_seikyu_1.seikyu_dt, t_seikyu_1.nyukin_kakutei_flg, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Nyukin_1.nyukin_name, t_nyukin_1.nyukin_amount, t_seikyu_1.seikyu_reg_dt, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail_2.Syohin_amount1, 0) + ISNULL(Buy_detail_2.Syohin_amount2, 0) + ISNULL(Buy_detail_2.Syohin_amount3, 0)) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy AS Buy_2 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_seikyu AS s ON Buy_2.company_cd = s.company_cd AND Buy_2.seikyu_no = s.seikyu_no AND Buy_2.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         Buy_detail AS Buy_detail_2 ON Buy_2.company_cd = Buy_detail_2.company_cd AND Buy_2.Denno = Buy_detail_2.Denno AND Buy_2.den_toroku_dt = Buy_detail_2.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)) +" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            SUM(Buy_detail_1.Soryo) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              Buy AS Buy_1 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       t_seikyu AS s ON Buy_1.company_cd = s.company_cd AND Buy_1.seikyu_no = s.seikyu_no AND Buy_1.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       Buy_detail AS Buy_detail_1 ON Buy_1.company_cd = Buy_detail_1.company_cd AND Buy_1.Denno = Buy_detail_1.Denno AND Buy_1.den_toroku_dt = Buy_detail_1.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)), 0) - ISNULL(t_seikyu_1.nebiki_amount, 0) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        + CASE t_seikyu_1.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu_1.hasusyori_kbn, (CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail.Syohin_amount1, 0) + ISNULL(Buy_detail.Syohin_amount2, 0) + ISNULL(Buy_detail.Syohin_amount3, 0))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)), 0) AS numeric(15, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        3)) + CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(Buy_detail.Soryo)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)), 0) AS numeric(15, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        3)) - CAST(ISNULL(t_seikyu_1.nebiki_amount, 0) AS numeric(15, 3))) * t_seikyu_1.tax_rates) ELSE 0 END AS seikyu_amount, m_company_1.company_name," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            COUNT(*) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              t_nyukin AS t_nyukin_2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (t_seikyu_1.company_cd = company_cd) AND (t_seikyu_1.seikyu_no = seikyu_no) AND (t_seikyu_1.seikyu_reg_dt = seikyu_reg_dt)) AS meisaisu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              w_nyukin AS w_nyukin_1 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_seikyu AS t_seikyu_1 ON w_nyukin_1.company_cd = t_seikyu_1.company_cd AND w_nyukin_1.seikyu_no = t_seikyu_1.seikyu_no AND w_nyukin_1.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_nyukin AS t_nyukin_1 ON t_nyukin_1.company_cd = t_seikyu_1.company_cd AND t_nyukin_1.seikyu_no = t_seikyu_1.seikyu_no AND t_nyukin_1.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Customer AS Customer_1 ON t_seikyu_1.company_cd = Customer_1.company_cd AND t_seikyu_1.seikyu_cd = Customer_1.Customer_id LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Nyukin AS Nyukin_1 ON Nyukin_1.nyukin_cd = t_nyukin_1.nyukin_cd AND Nyukin_1.company_cd = t_nyukin_1.company_cd CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_company AS m_company_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (m_company_1.company_cd = @com) AND (w_nyukin_1.company_cd = @com) AND (w_nyukin_1.sysuser = SYSTEM_USER)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY       Customer.Customer_kana, t_seikyu.seikyu_no, t_seikyu.nyukin_dt, t_seikyu.nyukin_cd, row_no"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT            Customer.Customer_kana, t_seikyu.seikyu_no, t_seikyu.nyukin_dt, t_seikyu.nyukin_cd, 0 AS row_no, t_seikyu.seikyu_cd, Customer.Customer_name, t_seikyu.seikyu_dt, t_seikyu.nyukin_kakutei_flg, Nyukin.nyukin_name, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_seikyu.nyukin_amount, t_seikyu.seikyu_reg_dt, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail.Syohin_amount1, 0) + ISNULL(Buy_detail.Syohin_amount2, 0) + ISNULL(Buy_detail.Syohin_amount3, 0)) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_seikyu AS s ON Buy.company_cd = s.company_cd AND Buy.seikyu_no = s.seikyu_no AND Buy.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         Buy_detail ON Buy.company_cd = Buy_detail.company_cd AND Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)) +" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            SUM(Buy_detail_3.Soryo) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              Buy AS Buy_3 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       t_seikyu AS s ON Buy_3.company_cd = s.company_cd AND Buy_3.seikyu_no = s.seikyu_no AND Buy_3.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       Buy_detail AS Buy_detail_3 ON Buy_3.company_cd = Buy_detail_3.company_cd AND Buy_3.Denno = Buy_detail_3.Denno AND Buy_3.den_toroku_dt = Buy_detail_3.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)), 0) - ISNULL(t_seikyu.nebiki_amount, 0) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        + CASE t_seikyu.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu.hasusyori_kbn, (CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail.Syohin_amount1, 0) + ISNULL(Buy_detail.Syohin_amount2, 0) + ISNULL(Buy_detail.Syohin_amount3, 0))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)), 0) AS numeric(15, 3)) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        + CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(Buy_detail.Soryo)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu.company_cd) AND (s.seikyu_no = t_seikyu.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu.seikyu_reg_dt)), 0) AS numeric(15, 3)) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        - CAST(ISNULL(t_seikyu.nebiki_amount, 0) AS numeric(15, 3))) * t_seikyu.tax_rates) ELSE 0 END AS seikyu_amount, m_company.company_name," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            COUNT(*) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              t_nyukin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (t_seikyu.company_cd = company_cd) AND (t_seikyu.seikyu_no = seikyu_no) AND (t_seikyu.seikyu_reg_dt = seikyu_reg_dt) AND (nyukin_dt BETWEEN @dt_s AND @dt_e)) AS meisaisu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              w_nyukin INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_seikyu ON w_nyukin.company_cd = t_seikyu.company_cd AND w_nyukin.seikyu_no = t_seikyu.seikyu_no AND w_nyukin.seikyu_reg_dt = t_seikyu.seikyu_reg_dt LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Customer ON t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Nyukin ON Nyukin.nyukin_cd = t_seikyu.nyukin_cd AND Nyukin.company_cd = t_seikyu.company_cd CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_company" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (m_company.company_cd = @com) AND (w_nyukin.company_cd = @com) AND (w_nyukin.sysuser = SYSTEM_USER) AND (NOT EXISTS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            company_cd, seikyu_no, seikyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              t_nyukin AS t_nyukin_3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (t_seikyu.company_cd = company_cd) AND (t_seikyu.seikyu_no = seikyu_no) AND (t_seikyu.seikyu_reg_dt = seikyu_reg_dt)))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "SELECT            Customer_1.Customer_kana, t_seikyu_1.seikyu_no, t_nyukin_1.nyukin_dt, t_nyukin_1.nyukin_cd, t_nyukin_1.row_no, t_seikyu_1.seikyu_cd, Customer_1.Customer_name, t_seikyu_1.seikyu_dt, t_seikyu_1.nyukin_kakutei_flg, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Nyukin_1.nyukin_name, t_nyukin_1.nyukin_amount, t_seikyu_1.seikyu_reg_dt, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail_2.Syohin_amount1, 0) + ISNULL(Buy_detail_2.Syohin_amount2, 0) + ISNULL(Buy_detail_2.Syohin_amount3, 0)) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy AS Buy_2 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_seikyu AS s ON Buy_2.company_cd = s.company_cd AND Buy_2.seikyu_no = s.seikyu_no AND Buy_2.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         Buy_detail AS Buy_detail_2 ON Buy_2.company_cd = Buy_detail_2.company_cd AND Buy_2.Denno = Buy_detail_2.Denno AND Buy_2.den_toroku_dt = Buy_detail_2.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)) +" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            SUM(Buy_detail_1.Soryo) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              Buy AS Buy_1 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       t_seikyu AS s ON Buy_1.company_cd = s.company_cd AND Buy_1.seikyu_no = s.seikyu_no AND Buy_1.seikyu_reg_dt = s.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                       Buy_detail AS Buy_detail_1 ON Buy_1.company_cd = Buy_detail_1.company_cd AND Buy_1.Denno = Buy_detail_1.Denno AND Buy_1.den_toroku_dt = Buy_detail_1.den_toroku_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)), 0) - ISNULL(t_seikyu_1.nebiki_amount, 0) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        + CASE t_seikyu_1.tax_kbn WHEN '0' THEN dbo.hasusyori(t_seikyu_1.hasusyori_kbn, (CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(ISNULL(Buy_detail.Syohin_amount1, 0) + ISNULL(Buy_detail.Syohin_amount2, 0) + ISNULL(Buy_detail.Syohin_amount3, 0))" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)), 0) AS numeric(15, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        3)) + CAST(ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(Buy_detail.Soryo)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              Buy, t_seikyu AS s, Buy_detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (s.company_cd = Buy.company_cd) AND (s.seikyu_no = Buy.seikyu_no) AND (s.seikyu_reg_dt = Buy.seikyu_reg_dt) AND (Buy.company_cd = Buy_detail.company_cd) AND (Buy.Denno = Buy_detail.Denno) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (Buy.den_toroku_dt = Buy_detail.den_toroku_dt) AND (s.company_cd = t_seikyu_1.company_cd) AND (s.seikyu_no = t_seikyu_1.seikyu_no) AND (s.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt)), 0) AS numeric(15, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        3)) - CAST(ISNULL(t_seikyu_1.nebiki_amount, 0) AS numeric(15, 3))) * t_seikyu_1.tax_rates) ELSE 0 END AS seikyu_amount, m_company_1.company_name," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            (SELECT            COUNT(*) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               FROM              t_nyukin AS t_nyukin_2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                               WHERE             (t_seikyu_1.company_cd = company_cd) AND (t_seikyu_1.seikyu_no = seikyu_no) AND (t_seikyu_1.seikyu_reg_dt = seikyu_reg_dt) AND (nyukin_dt BETWEEN @dt_s AND @dt_e)) AS meisaisu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              w_nyukin AS w_nyukin_1 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_seikyu AS t_seikyu_1 ON w_nyukin_1.company_cd = t_seikyu_1.company_cd AND w_nyukin_1.seikyu_no = t_seikyu_1.seikyu_no AND w_nyukin_1.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        t_nyukin AS t_nyukin_1 ON t_nyukin_1.company_cd = t_seikyu_1.company_cd AND t_nyukin_1.seikyu_no = t_seikyu_1.seikyu_no AND t_nyukin_1.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Customer AS Customer_1 ON t_seikyu_1.company_cd = Customer_1.company_cd AND t_seikyu_1.seikyu_cd = Customer_1.Customer_id LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Nyukin AS Nyukin_1 ON Nyukin_1.nyukin_cd = t_nyukin_1.nyukin_cd AND Nyukin_1.company_cd = t_nyukin_1.company_cd CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_company AS m_company_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (m_company_1.company_cd = @com) AND (w_nyukin_1.company_cd = @com) AND (w_nyukin_1.sysuser = SYSTEM_USER) AND (t_nyukin_1.nyukin_dt BETWEEN @dt_s AND @dt_e)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY       Customer.Customer_kana, t_seikyu.seikyu_no, t_seikyu.nyukin_dt, t_seikyu.nyukin_cd, row_no"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "nyukin_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "nyukin_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DsSeikyu.NyukiMeisaiDataTable, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal com As String) As DsSeikyu.NyukiMeisaiDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            Dim dataTable As DsSeikyu.NyukiMeisaiDataTable = New DsSeikyu.NyukiMeisaiDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As DsSeikyu.NyukiMeisaiDataTable, ByVal com As String, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy(ByVal com As String, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As DsSeikyu.NyukiMeisaiDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As DsSeikyu.NyukiMeisaiDataTable = New DsSeikyu.NyukiMeisaiDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set
                Dim i AS Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
    End Class
    
End Namespace
