Namespace Ds_hassouTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class NohinsyoTableAdapter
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
                Dim i As Integer = 0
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
                Dim i As Integer = 0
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
            tableMapping.DataSetTable = "Nohinsyo"
            tableMapping.ColumnMappings.Add("union_no", "union_no")
            tableMapping.ColumnMappings.Add("pagenum", "pagenum")
            tableMapping.ColumnMappings.Add("Denno", "Denno")
            tableMapping.ColumnMappings.Add("den_toroku_dt", "den_toroku_dt")
            tableMapping.ColumnMappings.Add("Customer_name", "Customer_name")
            tableMapping.ColumnMappings.Add("Customer_name2", "Customer_name2")
            tableMapping.ColumnMappings.Add("Customer_add1", "Customer_add1")
            tableMapping.ColumnMappings.Add("Customer_add2", "Customer_add2")
            tableMapping.ColumnMappings.Add("Customer_add3", "Customer_add3")
            tableMapping.ColumnMappings.Add("Customer_zip", "Customer_zip")
            tableMapping.ColumnMappings.Add("Customer_id", "Customer_id")
            tableMapping.ColumnMappings.Add("Customer_tel", "Customer_tel")
            tableMapping.ColumnMappings.Add("Customer_nyukin", "Customer_nyukin")
            tableMapping.ColumnMappings.Add("Customer_hurikomi", "Customer_hurikomi")
            tableMapping.ColumnMappings.Add("Nyukin_Status", "Nyukin_Status")
            tableMapping.ColumnMappings.Add("todoke_id", "todoke_id")
            tableMapping.ColumnMappings.Add("todoke_name", "todoke_name")
            tableMapping.ColumnMappings.Add("todoke_add1", "todoke_add1")
            tableMapping.ColumnMappings.Add("todoke_add3", "todoke_add3")
            tableMapping.ColumnMappings.Add("Syohin_name", "Syohin_name")
            tableMapping.ColumnMappings.Add("amount", "amount")
            tableMapping.ColumnMappings.Add("kibo_hi", "kibo_hi")
            tableMapping.ColumnMappings.Add("denname", "denname")
            tableMapping.ColumnMappings.Add("nosiprn", "nosiprn")
            tableMapping.ColumnMappings.Add("nosi", "nosi")
            tableMapping.ColumnMappings.Add("noshi_name", "noshi_name")
            tableMapping.ColumnMappings.Add("row_no", "row_no")
            tableMapping.ColumnMappings.Add("sort_no", "sort_no")
            tableMapping.ColumnMappings.Add("flg", "flg")
            tableMapping.ColumnMappings.Add("haitatsu_kibo_dt", "haitatsu_kibo_dt")
            tableMapping.ColumnMappings.Add("company_cd", "company_cd")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("company_zip", "company_zip")
            tableMapping.ColumnMappings.Add("company_add1", "company_add1")
            tableMapping.ColumnMappings.Add("company_add2", "company_add2")
            tableMapping.ColumnMappings.Add("company_tel", "company_tel")
            tableMapping.ColumnMappings.Add("company_fax", "company_fax")
            tableMapping.ColumnMappings.Add("daihyo_name", "daihyo_name")
            tableMapping.ColumnMappings.Add("kbn", "kbn")
            tableMapping.ColumnMappings.Add("Syohin_su1", "Syohin_su1")
            tableMapping.ColumnMappings.Add("TANKA", "TANKA")
            tableMapping.ColumnMappings.Add("Soryo", "Soryo")
            tableMapping.ColumnMappings.Add("Customer_keisyo", "Customer_keisyo")
            tableMapping.ColumnMappings.Add("todoke_add2", "todoke_add2")
            tableMapping.ColumnMappings.Add("narabi", "narabi")
            tableMapping.ColumnMappings.Add("todoke_keisyo", "todoke_keisyo")
            tableMapping.ColumnMappings.Add("company_email", "company_email")
            tableMapping.ColumnMappings.Add("biko1", "biko1")
            tableMapping.ColumnMappings.Add("biko2", "biko2")
            tableMapping.ColumnMappings.Add("biko3", "biko3")
            tableMapping.ColumnMappings.Add("tax", "tax")
            tableMapping.ColumnMappings.Add("biko4", "biko4")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAIPConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(3) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            3 AS union_no, 1 AS pagenum, Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.Customer_name2, Buy.Customer_add1, Buy.Customer_add2, Buy.Customer_add3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy.Customer_zip, Buy.Customer_id, Buy.Customer_tel, Buy.Customer_nyukin, Buy.Customer_hurikomi, Buy.Nyukin_Status, v_syohin_detail.Customer_id AS todoke_id, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.Customer_name AS todoke_name, v_syohin_detail.Customer_add1 AS todoke_add1, v_syohin_detail.Customer_add2 AS todoke_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.Customer_add3 AS todoke_add3, '送料' AS Syohin_name, 0 AS Syohin_su1, SUM(v_syohin_detail.Soryo) AS amount, 0 AS TANKA, v_syohin_detail.kibo_hi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType.denname, v_syohin_detail.nosiprn, v_syohin_detail.nosi, CASE isnull(Buy.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi.noshi_name, v_syohin_detail.row_no, v_syohin_detail.sort_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        '1' AS flg, v_syohin_detail.haitatsu_kibo_dt, m_company.company_cd, m_company.company_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company.company_tel, m_company.company_fax, m_company.daihyo_name, 0 AS Soryo, 4 AS kbn, 0 AS narabi, CASE isnull(v_syohin_detail.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company.company_email, Buy.biko1, Buy.biko2, Buy.biko3, Buy.biko4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        dbo.hasusyori(m_company.hasusyori_kbn, CAST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                            ((SELECT            SUM(Syohin_amount1 + Soryo) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 FROM              v_syohin_detail AS d"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 WHERE             (Buy.Denno = Denno) AND (Buy.den_toroku_dt = den_toroku_dt) AND (Buy.company_cd = company_cd)) AS numeric(15, 3)) * m_company.tax_rates) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS tax"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType ON v_syohin_detail.dentype = DenType.dentype AND v_syohin_detail.company_cd = DenType.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd AND v_syohin_detail.company_cd = m_noshi.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer ON Buy.seikyu_cd = Customer.Customer_id AND Buy.company_cd = Customer.company_cd ON v_syohin_detail.Denno = Buy.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND v_syohin_detail.company_cd = Buy.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy.Denno = @denno) AND (Buy.den_toroku_dt = @regdt) AND (Buy.company_cd = @com) AND (m_company.company_cd = @com) AND (v_syohin_detail.Soryo <> 0)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "GROUP BY      Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.Customer_name2, Buy.Customer_add1, Buy.Customer_add2, Buy.Customer_add3, Buy.Customer_zip, Buy.Customer_id, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy.Customer_tel, Buy.Customer_nyukin, Buy.Customer_hurikomi, Buy.Nyukin_Status, v_syohin_detail.Customer_id, v_syohin_detail.Customer_name, v_syohin_detail.Customer_add1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.Customer_add2, v_syohin_detail.Customer_add3, v_syohin_detail.kibo_hi, DenType.denname, v_syohin_detail.nosiprn, v_syohin_detail.nosi, Buy.keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi.noshi_name, v_syohin_detail.row_no, v_syohin_detail.sort_no, v_syohin_detail.haitatsu_kibo_dt, m_company.company_cd, m_company.company_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company.company_zip, m_company.company_add1, m_company.company_add2, m_company.company_tel, m_company.company_fax, m_company.daihyo_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.keisyo, m_company.company_email, Buy.biko1, Buy.biko2, Buy.biko3, Buy.company_cd, m_company.hasusyori_kbn, m_company.tax_rates, Buy.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            1 AS union_no, 1 AS pagenum, Buy_5.Denno, Buy_5.den_toroku_dt, Buy_5.Customer_name, Buy_5.Customer_name2, Buy_5.Customer_add1, Buy_5.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_5.Customer_add3, Buy_5.Customer_zip, Buy_5.Customer_id, Buy_5.Customer_tel, Buy_5.Customer_nyukin, Buy_5.Customer_hurikomi, Buy_5.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_id AS todoke_id, v_syohin_detail_5.Customer_name AS todoke_name, v_syohin_detail_5.Customer_add1 AS todoke_add1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_add2 AS todoke_add1, v_syohin_detail_5.Customer_add3 AS todoke_add3, v_syohin_detail_5.syohin_name1 AS Syohin_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Syohin_su1, v_syohin_detail_5.Syohin_amount1 AS amount, v_syohin_detail_5.Syohin_tanka1 AS TANKA, v_syohin_detail_5.kibo_hi, DenType_5.denname, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.nosiprn, v_syohin_detail_5.nosi, CASE isnull(Buy_5.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_5.noshi_name, v_syohin_detail_5.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.sort_no, '1' AS flg, v_syohin_detail_5.haitatsu_kibo_dt, m_company_5.company_cd, m_company_5.company_name, m_company_5.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_5.company_add1, m_company_5.company_add2, m_company_5.company_tel, m_company_5.company_fax, m_company_5.daihyo_name, v_syohin_detail_5.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.kbn, 0 AS Expr1, CASE isnull(v_syohin_detail_5.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         m_company_5.company_email, Buy_5.biko1, Buy_5.biko2, Buy_5.biko3, Buy_5.biko4, dbo.hasusyori(m_company_5.hasusyori_kbn, CAST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                            ((SELECT            SUM(Syohin_amount1 + Soryo) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 FROM              v_syohin_detail AS d"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 WHERE             (Buy_5.Denno = Denno) AND (Buy_5.den_toroku_dt = den_toroku_dt) AND (Buy_5.company_cd = company_cd)) AS numeric(15, 3)) * m_company_5.tax_rates) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS tax"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_5 ON v_syohin_detail_5.dentype = DenType_5.dentype AND v_syohin_detail_5.company_cd = DenType_5.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_5 ON v_syohin_detail_5.nosi = m_noshi_5.noshi_cd AND v_syohin_detail_5.company_cd = m_noshi_5.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_5 ON Buy_5.seikyu_cd = Customer_5.Customer_id AND Buy_5.company_cd = Customer_5.company_cd ON v_syohin_detail_5.Denno = Buy_5.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.den_toroku_dt = Buy_5.den_toroku_dt AND v_syohin_detail_5.company_cd = Buy_5.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_5"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_5.Denno = @denno) AND (Buy_5.den_toroku_dt = @regdt) AND (Buy_5.company_cd = @com) AND (m_company_5.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 1 AS pagenum, Buy_4.Denno, Buy_4.den_toroku_dt, Buy_4.Customer_name, Buy_4.Customer_name2, Buy_4.Customer_add1, Buy_4.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_4.Customer_add3, Buy_4.Customer_zip, Buy_4.Customer_id, Buy_4.Customer_tel, Buy_4.Customer_nyukin, Buy_4.Customer_hurikomi, Buy_4.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_id AS Expr1, v_syohin_detail_4.Customer_name AS Expr2, v_syohin_detail_4.Customer_add1 AS Expr3, v_syohin_detail_4.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_add3 AS Expr5, '　' + buy_detail_utiwake.syohin_name AS Syohin_name, buy_detail_utiwake.Syohin_su, 0 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.Syohin_tanka AS TANKA, v_syohin_detail_4.kibo_hi, DenType_4.denname, v_syohin_detail_4.nosiprn, v_syohin_detail_4.nosi, CASE isnull(Buy_4.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_4.noshi_name, buy_detail_utiwake.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.sort_no, '1' AS flg, v_syohin_detail_4.haitatsu_kibo_dt, m_company_4.company_cd, m_company_4.company_name, m_company_4.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_add1, m_company_4.company_add2, m_company_4.company_tel, m_company_4.company_fax, m_company_4.daihyo_name, 0 AS Expr6, buy_detail_utiwake.kbn,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         buy_detail_utiwake.narabi_jun, CASE isnull(v_syohin_detail_4.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_email, Buy_4.biko1, Buy_4.biko2, Buy_4.biko3, Buy_4.biko4, dbo.hasusyori(m_company_4.hasusyori_kbn, CAST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                            ((SELECT            SUM(Syohin_amount1 + Soryo) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 FROM              v_syohin_detail AS d"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 WHERE             (Buy_4.Denno = Denno) AND (Buy_4.den_toroku_dt = den_toroku_dt) AND (Buy_4.company_cd = company_cd)) AS numeric(15, 3)) * m_company_4.tax_rates) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS tax"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_4 ON v_syohin_detail_4.dentype = DenType_4.dentype AND v_syohin_detail_4.company_cd = DenType_4.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_4 ON v_syohin_detail_4.nosi = m_noshi_4.noshi_cd AND v_syohin_detail_4.company_cd = m_noshi_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_4 ON Buy_4.seikyu_cd = Customer_4.Customer_id AND Buy_4.company_cd = Customer_4.company_cd ON v_syohin_detail_4.Denno = Buy_4.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.den_toroku_dt = Buy_4.den_toroku_dt AND v_syohin_detail_4.company_cd = Buy_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake ON v_syohin_detail_4.Denno = buy_detail_utiwake.Denno AND v_syohin_detail_4.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.company_cd = buy_detail_utiwake.company_cd AND v_syohin_detail_4.row_no = buy_detail_utiwake.row_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.sort_no = buy_detail_utiwake.sort_no AND v_syohin_detail_4.kbn = buy_detail_utiwake.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_4.Denno = @denno) AND (Buy_4.den_toroku_dt = @regdt) AND (Buy_4.company_cd = @com) AND (m_company_4.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            1 AS union_no, 2 AS pagenum, Buy_3.Denno, Buy_3.den_toroku_dt, Buy_3.Customer_name, Buy_3.Customer_name2, Buy_3.Customer_add1, Buy_3.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_3.Customer_add3, Buy_3.Customer_zip, Buy_3.Customer_id, Buy_3.Customer_tel, Buy_3.Customer_nyukin, Buy_3.Customer_hurikomi, Buy_3.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_id AS Expr1, v_syohin_detail_3.Customer_name AS Expr2, v_syohin_detail_3.Customer_add1 AS Expr3, v_syohin_detail_3.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_add3 AS Expr5, v_syohin_detail_3.syohin_name1, v_syohin_detail_3.Syohin_su1, v_syohin_detail_3.Syohin_amount1 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Syohin_tanka1 AS TANKA, v_syohin_detail_3.kibo_hi, DenType_3.denname, v_syohin_detail_3.nosiprn, v_syohin_detail_3.nosi, CASE isnull(Buy_3.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_3.noshi_name, v_syohin_detail_3.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.sort_no, '2' AS flg, v_syohin_detail_3.haitatsu_kibo_dt, m_company_3.company_cd, m_company_3.company_name, m_company_3.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_3.company_add1, m_company_3.company_add2, m_company_3.company_tel, m_company_3.company_fax, m_company_3.daihyo_name, v_syohin_detail_3.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.kbn, 0 AS Expr6, CASE isnull(v_syohin_detail_3.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         m_company_3.company_email, Buy_3.biko1, Buy_3.biko2, Buy_3.biko3, Buy_3.biko4, dbo.hasusyori(m_company_3.hasusyori_kbn, CAST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                            ((SELECT            SUM(Syohin_amount1 + Soryo) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 FROM              v_syohin_detail AS d"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 WHERE             (Buy_3.Denno = Denno) AND (Buy_3.den_toroku_dt = den_toroku_dt) AND (Buy_3.company_cd = company_cd)) AS numeric(15, 3)) * m_company_3.tax_rates) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS tax"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_3 ON v_syohin_detail_3.dentype = DenType_3.dentype AND v_syohin_detail_3.company_cd = DenType_3.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_3 ON v_syohin_detail_3.nosi = m_noshi_3.noshi_cd AND v_syohin_detail_3.company_cd = m_noshi_3.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_3 ON Buy_3.seikyu_cd = Customer_3.Customer_id AND Buy_3.company_cd = Customer_3.company_cd ON v_syohin_detail_3.Denno = Buy_3.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.den_toroku_dt = Buy_3.den_toroku_dt AND v_syohin_detail_3.company_cd = Buy_3.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_3"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_3.Denno = @denno) AND (Buy_3.den_toroku_dt = @regdt) AND (Buy_3.company_cd = @com) AND (m_company_3.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            3 AS union_no, 2 AS pagenum, Buy_2.Denno, Buy_2.den_toroku_dt, Buy_2.Customer_name, Buy_2.Customer_name2, Buy_2.Customer_add1, Buy_2.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_2.Customer_add3, Buy_2.Customer_zip, Buy_2.Customer_id, Buy_2.Customer_tel, Buy_2.Customer_nyukin, Buy_2.Customer_hurikomi, Buy_2.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.Customer_id AS Expr1, v_syohin_detail_2.Customer_name AS Expr2, v_syohin_detail_2.Customer_add1 AS Expr3, v_syohin_detail_2.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.Customer_add3 AS Expr5, '送料' AS Syohin_name, 0 AS Syohin_su1, SUM(v_syohin_detail_2.Soryo) AS amount, 0 AS TANKA, v_syohin_detail_2.kibo_hi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType_2.denname, v_syohin_detail_2.nosiprn, v_syohin_detail_2.nosi, CASE isnull(Buy_2.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_2.noshi_name, v_syohin_detail_2.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.sort_no, '2' AS flg, v_syohin_detail_2.haitatsu_kibo_dt, m_company_2.company_cd, m_company_2.company_name, m_company_2.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.company_add1, m_company_2.company_add2, m_company_2.company_tel, m_company_2.company_fax, m_company_2.daihyo_name, 0 AS Soryo, 4 AS kbn, 0 AS Expr6,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         CASE isnull(v_syohin_detail_2.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company_2.company_email, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_2.biko1, Buy_2.biko2, Buy_2.biko3, Buy_2.biko4, dbo.hasusyori(m_company_2.hasusyori_kbn, CAST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                            ((SELECT            SUM(Syohin_amount1 + Soryo) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 FROM              v_syohin_detail AS d"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 WHERE             (Buy_2.Denno = Denno) AND (Buy_2.den_toroku_dt = den_toroku_dt) AND (Buy_2.company_cd = company_cd)) AS numeric(15, 3)) * m_company_2.tax_rates) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS tax"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_2 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_2 ON v_syohin_detail_2.dentype = DenType_2.dentype AND v_syohin_detail_2.company_cd = DenType_2.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_2 ON v_syohin_detail_2.nosi = m_noshi_2.noshi_cd AND v_syohin_detail_2.company_cd = m_noshi_2.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_2 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_2 ON Buy_2.seikyu_cd = Customer_2.Customer_id AND Buy_2.company_cd = Customer_2.company_cd ON v_syohin_detail_2.Denno = Buy_2.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.den_toroku_dt = Buy_2.den_toroku_dt AND v_syohin_detail_2.company_cd = Buy_2.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_2"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_2.Denno = @denno) AND (Buy_2.den_toroku_dt = @regdt) AND (Buy_2.company_cd = @com) AND (m_company_2.company_cd = @com) AND (v_syohin_detail_2.Soryo <> 0)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "GROUP BY      Buy_2.Denno, Buy_2.den_toroku_dt, Buy_2.Customer_name, Buy_2.Customer_name2, Buy_2.Customer_add1, Buy_2.Customer_add2, Buy_2.Customer_add3, Buy_2.Customer_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_2.Customer_id, Buy_2.Customer_tel, Buy_2.Customer_nyukin, Buy_2.Customer_hurikomi, Buy_2.Nyukin_Status, v_syohin_detail_2.Customer_id, v_syohin_detail_2.Customer_name,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         v_syohin_detail_2.Customer_add1, v_syohin_detail_2.Customer_add2, v_syohin_detail_2.Customer_add3, v_syohin_detail_2.kibo_hi, DenType_2.denname, v_syohin_detail_2.nosiprn, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.nosi, Buy_2.keisyo, m_noshi_2.noshi_name, v_syohin_detail_2.row_no, v_syohin_detail_2.sort_no, v_syohin_detail_2.haitatsu_kibo_dt, m_company_2.company_cd, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.company_name, m_company_2.company_zip, m_company_2.company_add1, m_company_2.company_add2, m_company_2.company_tel, m_company_2.company_fax, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.daihyo_name, v_syohin_detail_2.keisyo, m_company_2.company_email, Buy_2.biko1, Buy_2.biko2, Buy_2.biko3, Buy_2.company_cd, m_company_2.hasusyori_kbn, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.tax_rates, Buy_2.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 2 AS pagenum, Buy_1.Denno, Buy_1.den_toroku_dt, Buy_1.Customer_name, Buy_1.Customer_name2, Buy_1.Customer_add1, Buy_1.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.Customer_add3, Buy_1.Customer_zip, Buy_1.Customer_id, Buy_1.Customer_tel, Buy_1.Customer_nyukin, Buy_1.Customer_hurikomi, Buy_1.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_id AS Expr1, v_syohin_detail_1.Customer_name AS Expr2, v_syohin_detail_1.Customer_add1 AS Expr3, v_syohin_detail_1.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_add3 AS Expr5, '　' + buy_detail_utiwake_1.syohin_name AS Syohin_name, buy_detail_utiwake_1.Syohin_su, 0 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.Syohin_tanka AS TANKA, v_syohin_detail_1.kibo_hi, DenType_1.denname, v_syohin_detail_1.nosiprn, v_syohin_detail_1.nosi, CASE isnull(Buy_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_1.noshi_name, buy_detail_utiwake_1.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.sort_no, '2' AS flg, v_syohin_detail_1.haitatsu_kibo_dt, m_company_1.company_cd, m_company_1.company_name, m_company_1.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_1.company_add1, m_company_1.company_add2, m_company_1.company_tel, m_company_1.company_fax, m_company_1.daihyo_name, 0 AS Expr6, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.kbn, buy_detail_utiwake_1.narabi_jun, CASE isnull(v_syohin_detail_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company_1.company_email, Buy_1.biko1, Buy_1.biko2, Buy_1.biko3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.biko4, dbo.hasusyori(m_company_1.hasusyori_kbn, CAST"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                            ((SELECT            SUM(Syohin_amount1 + Soryo) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 FROM              v_syohin_detail AS d"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                                 WHERE             (Buy_1.Denno = Denno) AND (Buy_1.den_toroku_dt = den_toroku_dt) AND (Buy_1.company_cd = company_cd)) AS numeric(15, 3)) * m_company_1.tax_rates) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS tax"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_1 ON v_syohin_detail_1.dentype = DenType_1.dentype AND v_syohin_detail_1.company_cd = DenType_1.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_1 ON v_syohin_detail_1.nosi = m_noshi_1.noshi_cd AND v_syohin_detail_1.company_cd = m_noshi_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_1 ON Buy_1.seikyu_cd = Customer_1.Customer_id AND Buy_1.company_cd = Customer_1.company_cd ON v_syohin_detail_1.Denno = Buy_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = Buy_1.den_toroku_dt AND v_syohin_detail_1.company_cd = Buy_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake AS buy_detail_utiwake_1 ON v_syohin_detail_1.Denno = buy_detail_utiwake_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = buy_detail_utiwake_1.den_toroku_dt AND v_syohin_detail_1.company_cd = buy_detail_utiwake_1.company_cd AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.row_no = buy_detail_utiwake_1.row_no AND v_syohin_detail_1.sort_no = buy_detail_utiwake_1.sort_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.kbn = buy_detail_utiwake_1.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_1.Denno = @denno) AND (Buy_1.den_toroku_dt = @regdt) AND (Buy_1.company_cd = @com) AND (m_company_1.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "ORDER BY       pagenum, v_syohin_detail.sort_no, kbn, union_no, narabi"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@denno", Global.System.Data.SqlDbType.[Decimal], 9, Global.System.Data.ParameterDirection.Input, 11, 0, "Denno", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@regdt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "den_toroku_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT            1 AS union_no, 1 AS pagenum, Buy_5.Denno, Buy_5.den_toroku_dt, Buy_5.Customer_name, Buy_5.Customer_name2, Buy_5.Customer_add1, Buy_5.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_5.Customer_add3, Buy_5.Customer_zip, Buy_5.Customer_id, Buy_5.Customer_tel, Buy_5.Customer_nyukin, Buy_5.Customer_hurikomi, Buy_5.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_id AS todoke_id, v_syohin_detail_5.Customer_name AS todoke_name, v_syohin_detail_5.Customer_add1 AS todoke_add1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_add2 AS todoke_add2, v_syohin_detail_5.Customer_add3 AS todoke_add3, v_syohin_detail_5.syohin_name1 AS Syohin_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Syohin_su1, v_syohin_detail_5.Syohin_amount1 AS amount, v_syohin_detail_5.Syohin_tanka1 AS TANKA, v_syohin_detail_5.kibo_hi, DenType_5.denname, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.nosiprn, v_syohin_detail_5.nosi, CASE isnull(Buy_5.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_5.noshi_name, v_syohin_detail_5.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.sort_no, '1' AS flg, v_syohin_detail_5.haitatsu_kibo_dt, m_company_5.company_cd, m_company_5.company_name, m_company_5.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_5.company_add1, m_company_5.company_add2, m_company_5.company_tel, m_company_5.company_fax, m_company_5.daihyo_name, v_syohin_detail_5.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.kbn, 0 AS narabi, CASE isnull(v_syohin_detail_5.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         m_company_5.company_email, Buy_5.biko1, Buy_5.biko2, Buy_5.biko3, Buy_5.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_5 ON v_syohin_detail_5.dentype = DenType_5.dentype AND v_syohin_detail_5.company_cd = DenType_5.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_5 ON v_syohin_detail_5.nosi = m_noshi_5.noshi_cd AND v_syohin_detail_5.company_cd = m_noshi_5.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_5 ON Buy_5.seikyu_cd = Customer_5.Customer_id AND Buy_5.company_cd = Customer_5.company_cd ON v_syohin_detail_5.Denno = Buy_5.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.den_toroku_dt = Buy_5.den_toroku_dt AND v_syohin_detail_5.company_cd = Buy_5.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_5"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_5.Denno = @denno) AND (Buy_5.den_toroku_dt = @regdt) AND (Buy_5.company_cd = @com) AND (m_company_5.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 1 AS pagenum, Buy_4.Denno, Buy_4.den_toroku_dt, Buy_4.Customer_name, Buy_4.Customer_name2, Buy_4.Customer_add1, Buy_4.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_4.Customer_add3, Buy_4.Customer_zip, Buy_4.Customer_id, Buy_4.Customer_tel, Buy_4.Customer_nyukin, Buy_4.Customer_hurikomi, Buy_4.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_id AS Expr1, v_syohin_detail_4.Customer_name AS Expr2, v_syohin_detail_4.Customer_add1 AS Expr3, v_syohin_detail_4.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_add3 AS Expr5, '　' + buy_detail_utiwake.syohin_name AS Syohin_name, buy_detail_utiwake.Syohin_su, 0 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.Syohin_tanka AS TANKA, v_syohin_detail_4.kibo_hi, DenType_4.denname, v_syohin_detail_4.nosiprn, v_syohin_detail_4.nosi, CASE isnull(Buy_4.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_4.noshi_name, buy_detail_utiwake.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.sort_no, '1' AS flg, v_syohin_detail_4.haitatsu_kibo_dt, m_company_4.company_cd, m_company_4.company_name, m_company_4.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_add1, m_company_4.company_add2, m_company_4.company_tel, m_company_4.company_fax, m_company_4.daihyo_name, 0 AS Expr6, buy_detail_utiwake.kbn,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         buy_detail_utiwake.narabi_jun, CASE isnull(v_syohin_detail_4.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_email, Buy_4.biko1, Buy_4.biko2, Buy_4.biko3, Buy_4.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_4 ON v_syohin_detail_4.dentype = DenType_4.dentype AND v_syohin_detail_4.company_cd = DenType_4.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_4 ON v_syohin_detail_4.nosi = m_noshi_4.noshi_cd AND v_syohin_detail_4.company_cd = m_noshi_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_4 ON Buy_4.seikyu_cd = Customer_4.Customer_id AND Buy_4.company_cd = Customer_4.company_cd ON v_syohin_detail_4.Denno = Buy_4.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.den_toroku_dt = Buy_4.den_toroku_dt AND v_syohin_detail_4.company_cd = Buy_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake ON v_syohin_detail_4.Denno = buy_detail_utiwake.Denno AND v_syohin_detail_4.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.company_cd = buy_detail_utiwake.company_cd AND v_syohin_detail_4.row_no = buy_detail_utiwake.row_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.sort_no = buy_detail_utiwake.sort_no AND v_syohin_detail_4.kbn = buy_detail_utiwake.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_4.Denno = @denno) AND (Buy_4.den_toroku_dt = @regdt) AND (Buy_4.company_cd = @com) AND (m_company_4.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            1 AS union_no, 2 AS pagenum, Buy_3.Denno, Buy_3.den_toroku_dt, Buy_3.Customer_name, Buy_3.Customer_name2, Buy_3.Customer_add1, Buy_3.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_3.Customer_add3, Buy_3.Customer_zip, Buy_3.Customer_id, Buy_3.Customer_tel, Buy_3.Customer_nyukin, Buy_3.Customer_hurikomi, Buy_3.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_id AS Expr1, v_syohin_detail_3.Customer_name AS Expr2, v_syohin_detail_3.Customer_add1 AS Expr3, v_syohin_detail_3.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_add3 AS Expr5, v_syohin_detail_3.syohin_name1, v_syohin_detail_3.Syohin_su1, v_syohin_detail_3.Syohin_amount1 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Syohin_tanka1 AS TANKA, v_syohin_detail_3.kibo_hi, DenType_3.denname, v_syohin_detail_3.nosiprn, v_syohin_detail_3.nosi, CASE isnull(Buy_3.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_3.noshi_name, v_syohin_detail_3.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.sort_no, '2' AS flg, v_syohin_detail_3.haitatsu_kibo_dt, m_company_3.company_cd, m_company_3.company_name, m_company_3.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_3.company_add1, m_company_3.company_add2, m_company_3.company_tel, m_company_3.company_fax, m_company_3.daihyo_name, v_syohin_detail_3.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.kbn, 0 AS Expr6, CASE isnull(v_syohin_detail_3.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         m_company_3.company_email, Buy_3.biko1, Buy_3.biko2, Buy_3.biko3, Buy_3.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_3 ON v_syohin_detail_3.dentype = DenType_3.dentype AND v_syohin_detail_3.company_cd = DenType_3.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_3 ON v_syohin_detail_3.nosi = m_noshi_3.noshi_cd AND v_syohin_detail_3.company_cd = m_noshi_3.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_3 ON Buy_3.seikyu_cd = Customer_3.Customer_id AND Buy_3.company_cd = Customer_3.company_cd ON v_syohin_detail_3.Denno = Buy_3.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.den_toroku_dt = Buy_3.den_toroku_dt AND v_syohin_detail_3.company_cd = Buy_3.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_3"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_3.Denno = @denno) AND (Buy_3.den_toroku_dt = @regdt) AND (Buy_3.company_cd = @com) AND (m_company_3.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 2 AS pagenum, Buy_1.Denno, Buy_1.den_toroku_dt, Buy_1.Customer_name, Buy_1.Customer_name2, Buy_1.Customer_add1, Buy_1.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.Customer_add3, Buy_1.Customer_zip, Buy_1.Customer_id, Buy_1.Customer_tel, Buy_1.Customer_nyukin, Buy_1.Customer_hurikomi, Buy_1.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_id AS Expr1, v_syohin_detail_1.Customer_name AS Expr2, v_syohin_detail_1.Customer_add1 AS Expr3, v_syohin_detail_1.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_add3 AS Expr5, '　' + buy_detail_utiwake_1.syohin_name AS Syohin_name, buy_detail_utiwake_1.Syohin_su, 0 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.Syohin_tanka AS TANKA, v_syohin_detail_1.kibo_hi, DenType_1.denname, v_syohin_detail_1.nosiprn, v_syohin_detail_1.nosi, CASE isnull(Buy_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_1.noshi_name, buy_detail_utiwake_1.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.sort_no, '2' AS flg, v_syohin_detail_1.haitatsu_kibo_dt, m_company_1.company_cd, m_company_1.company_name, m_company_1.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_1.company_add1, m_company_1.company_add2, m_company_1.company_tel, m_company_1.company_fax, m_company_1.daihyo_name, 0 AS Expr6, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.kbn, buy_detail_utiwake_1.narabi_jun, CASE isnull(v_syohin_detail_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company_1.company_email, Buy_1.biko1, Buy_1.biko2, Buy_1.biko3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_1 ON v_syohin_detail_1.dentype = DenType_1.dentype AND v_syohin_detail_1.company_cd = DenType_1.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_1 ON v_syohin_detail_1.nosi = m_noshi_1.noshi_cd AND v_syohin_detail_1.company_cd = m_noshi_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_1 ON Buy_1.seikyu_cd = Customer_1.Customer_id AND Buy_1.company_cd = Customer_1.company_cd ON v_syohin_detail_1.Denno = Buy_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = Buy_1.den_toroku_dt AND v_syohin_detail_1.company_cd = Buy_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake AS buy_detail_utiwake_1 ON v_syohin_detail_1.Denno = buy_detail_utiwake_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = buy_detail_utiwake_1.den_toroku_dt AND v_syohin_detail_1.company_cd = buy_detail_utiwake_1.company_cd AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.row_no = buy_detail_utiwake_1.row_no AND v_syohin_detail_1.sort_no = buy_detail_utiwake_1.sort_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.kbn = buy_detail_utiwake_1.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_1.Denno = @denno) AND (Buy_1.den_toroku_dt = @regdt) AND (Buy_1.company_cd = @com) AND (m_company_1.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "ORDER BY       pagenum, v_syohin_detail_5.sort_no, v_syohin_detail_5.kbn, union_no, narabi"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@denno", Global.System.Data.SqlDbType.[Decimal], 9, Global.System.Data.ParameterDirection.Input, 11, 0, "Denno", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@regdt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "den_toroku_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT            1 AS union_no, 1 AS pagenum, Buy_5.Denno, Buy_5.den_toroku_dt, Buy_5.Customer_name, Buy_5.Customer_name2, Buy_5.Customer_add1, Buy_5.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_5.Customer_add3, Buy_5.Customer_zip, Buy_5.Customer_id, Buy_5.Customer_tel, Buy_5.Customer_nyukin, Buy_5.Customer_hurikomi, Buy_5.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_id AS todoke_id, v_syohin_detail_5.Customer_name AS todoke_name, v_syohin_detail_5.Customer_add1 AS todoke_add1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_add2 AS todoke_add1, v_syohin_detail_5.Customer_add3 AS todoke_add3, v_syohin_detail_5.syohin_name1 AS Syohin_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Syohin_su1, v_syohin_detail_5.Syohin_amount1 AS amount, v_syohin_detail_5.Syohin_tanka1 AS TANKA, v_syohin_detail_5.kibo_hi, DenType_5.denname, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.nosiprn, v_syohin_detail_5.nosi, CASE isnull(Buy_5.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_5.noshi_name, v_syohin_detail_5.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.sort_no, '1' AS flg, v_syohin_detail_5.haitatsu_kibo_dt, m_company_5.company_cd, m_company_5.company_name, m_company_5.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_5.company_add1, m_company_5.company_add2, m_company_5.company_tel, m_company_5.company_fax, m_company_5.daihyo_name, v_syohin_detail_5.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.kbn, 0 AS narabi, CASE isnull(v_syohin_detail_5.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         m_company_5.company_email, Buy_5.biko1, Buy_5.biko2, Buy_5.biko3, Buy_5.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_5 ON v_syohin_detail_5.dentype = DenType_5.dentype AND v_syohin_detail_5.company_cd = DenType_5.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_5 ON v_syohin_detail_5.nosi = m_noshi_5.noshi_cd AND v_syohin_detail_5.company_cd = m_noshi_5.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_5 ON Buy_5.seikyu_cd = Customer_5.Customer_id AND Buy_5.company_cd = Customer_5.company_cd ON v_syohin_detail_5.Denno = Buy_5.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.den_toroku_dt = Buy_5.den_toroku_dt AND v_syohin_detail_5.company_cd = Buy_5.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_5"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_5.Denno = @denno) AND (Buy_5.den_toroku_dt = @regdt) AND (Buy_5.company_cd = @com) AND (m_company_5.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 1 AS pagenum, Buy_4.Denno, Buy_4.den_toroku_dt, Buy_4.Customer_name, Buy_4.Customer_name2, Buy_4.Customer_add1, Buy_4.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_4.Customer_add3, Buy_4.Customer_zip, Buy_4.Customer_id, Buy_4.Customer_tel, Buy_4.Customer_nyukin, Buy_4.Customer_hurikomi, Buy_4.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_id AS Expr1, v_syohin_detail_4.Customer_name AS Expr2, v_syohin_detail_4.Customer_add1 AS Expr3, v_syohin_detail_4.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_add3 AS Expr5, '　' + buy_detail_utiwake.syohin_name AS Syohin_name, buy_detail_utiwake.Syohin_su, 0 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.Syohin_tanka AS TANKA, v_syohin_detail_4.kibo_hi, DenType_4.denname, v_syohin_detail_4.nosiprn, v_syohin_detail_4.nosi, CASE isnull(Buy_4.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_4.noshi_name, buy_detail_utiwake.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.sort_no, '1' AS flg, v_syohin_detail_4.haitatsu_kibo_dt, m_company_4.company_cd, m_company_4.company_name, m_company_4.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_add1, m_company_4.company_add2, m_company_4.company_tel, m_company_4.company_fax, m_company_4.daihyo_name, 0 AS Expr6, buy_detail_utiwake.kbn,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         buy_detail_utiwake.narabi_jun, CASE isnull(v_syohin_detail_4.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_email, Buy_4.biko1, Buy_4.biko2, Buy_4.biko3, Buy_4.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_4 ON v_syohin_detail_4.dentype = DenType_4.dentype AND v_syohin_detail_4.company_cd = DenType_4.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_4 ON v_syohin_detail_4.nosi = m_noshi_4.noshi_cd AND v_syohin_detail_4.company_cd = m_noshi_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_4 ON Buy_4.seikyu_cd = Customer_4.Customer_id AND Buy_4.company_cd = Customer_4.company_cd ON v_syohin_detail_4.Denno = Buy_4.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.den_toroku_dt = Buy_4.den_toroku_dt AND v_syohin_detail_4.company_cd = Buy_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake ON v_syohin_detail_4.Denno = buy_detail_utiwake.Denno AND v_syohin_detail_4.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.company_cd = buy_detail_utiwake.company_cd AND v_syohin_detail_4.row_no = buy_detail_utiwake.row_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.sort_no = buy_detail_utiwake.sort_no AND v_syohin_detail_4.kbn = buy_detail_utiwake.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_4.Denno = @denno) AND (Buy_4.den_toroku_dt = @regdt) AND (Buy_4.company_cd = @com) AND (m_company_4.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            1 AS union_no, 2 AS pagenum, Buy_3.Denno, Buy_3.den_toroku_dt, Buy_3.Customer_name, Buy_3.Customer_name2, Buy_3.Customer_add1, Buy_3.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_3.Customer_add3, Buy_3.Customer_zip, Buy_3.Customer_id, Buy_3.Customer_tel, Buy_3.Customer_nyukin, Buy_3.Customer_hurikomi, Buy_3.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_id AS Expr1, v_syohin_detail_3.Customer_name AS Expr2, v_syohin_detail_3.Customer_add1 AS Expr3, v_syohin_detail_3.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_add3 AS Expr5, v_syohin_detail_3.syohin_name1, v_syohin_detail_3.Syohin_su1, v_syohin_detail_3.Syohin_amount1 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Syohin_tanka1 AS TANKA, v_syohin_detail_3.kibo_hi, DenType_3.denname, v_syohin_detail_3.nosiprn, v_syohin_detail_3.nosi, CASE isnull(Buy_3.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_3.noshi_name, v_syohin_detail_3.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.sort_no, '2' AS flg, v_syohin_detail_3.haitatsu_kibo_dt, m_company_3.company_cd, m_company_3.company_name, m_company_3.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_3.company_add1, m_company_3.company_add2, m_company_3.company_tel, m_company_3.company_fax, m_company_3.daihyo_name, v_syohin_detail_3.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.kbn, 0 AS Expr6, CASE isnull(v_syohin_detail_3.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         m_company_3.company_email, Buy_3.biko1, Buy_3.biko2, Buy_3.biko3, Buy_3.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_3 ON v_syohin_detail_3.dentype = DenType_3.dentype AND v_syohin_detail_3.company_cd = DenType_3.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_3 ON v_syohin_detail_3.nosi = m_noshi_3.noshi_cd AND v_syohin_detail_3.company_cd = m_noshi_3.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_3 ON Buy_3.seikyu_cd = Customer_3.Customer_id AND Buy_3.company_cd = Customer_3.company_cd ON v_syohin_detail_3.Denno = Buy_3.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.den_toroku_dt = Buy_3.den_toroku_dt AND v_syohin_detail_3.company_cd = Buy_3.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_3"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_3.Denno = @denno) AND (Buy_3.den_toroku_dt = @regdt) AND (Buy_3.company_cd = @com) AND (m_company_3.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 2 AS pagenum, Buy_1.Denno, Buy_1.den_toroku_dt, Buy_1.Customer_name, Buy_1.Customer_name2, Buy_1.Customer_add1, Buy_1.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.Customer_add3, Buy_1.Customer_zip, Buy_1.Customer_id, Buy_1.Customer_tel, Buy_1.Customer_nyukin, Buy_1.Customer_hurikomi, Buy_1.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_id AS Expr1, v_syohin_detail_1.Customer_name AS Expr2, v_syohin_detail_1.Customer_add1 AS Expr3, v_syohin_detail_1.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_add3 AS Expr5, '　' + buy_detail_utiwake_1.syohin_name AS Syohin_name, buy_detail_utiwake_1.Syohin_su, 0 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.Syohin_tanka AS TANKA, v_syohin_detail_1.kibo_hi, DenType_1.denname, v_syohin_detail_1.nosiprn, v_syohin_detail_1.nosi, CASE isnull(Buy_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_1.noshi_name, buy_detail_utiwake_1.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.sort_no, '2' AS flg, v_syohin_detail_1.haitatsu_kibo_dt, m_company_1.company_cd, m_company_1.company_name, m_company_1.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_1.company_add1, m_company_1.company_add2, m_company_1.company_tel, m_company_1.company_fax, m_company_1.daihyo_name, 0 AS Expr6, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.kbn, buy_detail_utiwake_1.narabi_jun, CASE isnull(v_syohin_detail_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company_1.company_email, Buy_1.biko1, Buy_1.biko2, Buy_1.biko3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_1 ON v_syohin_detail_1.dentype = DenType_1.dentype AND v_syohin_detail_1.company_cd = DenType_1.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_1 ON v_syohin_detail_1.nosi = m_noshi_1.noshi_cd AND v_syohin_detail_1.company_cd = m_noshi_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_1 ON Buy_1.seikyu_cd = Customer_1.Customer_id AND Buy_1.company_cd = Customer_1.company_cd ON v_syohin_detail_1.Denno = Buy_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = Buy_1.den_toroku_dt AND v_syohin_detail_1.company_cd = Buy_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake AS buy_detail_utiwake_1 ON v_syohin_detail_1.Denno = buy_detail_utiwake_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = buy_detail_utiwake_1.den_toroku_dt AND v_syohin_detail_1.company_cd = buy_detail_utiwake_1.company_cd AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.row_no = buy_detail_utiwake_1.row_no AND v_syohin_detail_1.sort_no = buy_detail_utiwake_1.sort_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.kbn = buy_detail_utiwake_1.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_1.Denno = @denno) AND (Buy_1.den_toroku_dt = @regdt) AND (Buy_1.company_cd = @com) AND (m_company_1.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            3 AS union_no, 1 AS pagenum, Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.Customer_name2, Buy.Customer_add1, Buy.Customer_add2, Buy.Customer_add3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy.Customer_zip, Buy.Customer_id, Buy.Customer_tel, Buy.Customer_nyukin, Buy.Customer_hurikomi, Buy.Nyukin_Status, v_syohin_detail.Customer_id AS todoke_id, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.Customer_name AS todoke_name, v_syohin_detail.Customer_add1 AS todoke_add1, v_syohin_detail.Customer_add2 AS todoke_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.Customer_add3 AS todoke_add3, '送料' AS Syohin_name, 0 AS Syohin_su1, SUM(v_syohin_detail.Soryo) AS amount, 0 AS TANKA, v_syohin_detail.kibo_hi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType.denname, v_syohin_detail.nosiprn, v_syohin_detail.nosi, CASE isnull(Buy.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi.noshi_name, v_syohin_detail.row_no, v_syohin_detail.sort_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        '1' AS flg, v_syohin_detail.haitatsu_kibo_dt, m_company.company_cd, m_company.company_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company.company_tel, m_company.company_fax, m_company.daihyo_name, 0 AS Soryo, 4 AS kbn, 0 AS narabi, CASE isnull(v_syohin_detail.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company.company_email, Buy.biko1, Buy.biko2, Buy.biko3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType ON v_syohin_detail.dentype = DenType.dentype AND v_syohin_detail.company_cd = DenType.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi ON v_syohin_detail.nosi = m_noshi.noshi_cd AND v_syohin_detail.company_cd = m_noshi.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer ON Buy.seikyu_cd = Customer.Customer_id AND Buy.company_cd = Customer.company_cd ON v_syohin_detail.Denno = Buy.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND v_syohin_detail.company_cd = Buy.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy.Denno = @denno) AND (Buy.den_toroku_dt = @regdt) AND (Buy.company_cd = @com) AND (m_company.company_cd = @com) AND (v_syohin_detail.Soryo <> 0)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "GROUP BY      Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.Customer_name2, Buy.Customer_add1, Buy.Customer_add2, Buy.Customer_add3, Buy.Customer_zip, Buy.Customer_id, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy.Customer_tel, Buy.Customer_nyukin, Buy.Customer_hurikomi, Buy.Nyukin_Status, v_syohin_detail.Customer_id, v_syohin_detail.Customer_name, v_syohin_detail.Customer_add1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.Customer_add2, v_syohin_detail.Customer_add3, v_syohin_detail.kibo_hi, DenType.denname, v_syohin_detail.nosiprn, v_syohin_detail.nosi, Buy.keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi.noshi_name, v_syohin_detail.row_no, v_syohin_detail.sort_no, v_syohin_detail.haitatsu_kibo_dt, m_company.company_cd, m_company.company_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company.company_zip, m_company.company_add1, m_company.company_add2, m_company.company_tel, m_company.company_fax, m_company.daihyo_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail.keisyo, m_company.company_email, Buy.biko1, Buy.biko2, Buy.biko3, Buy.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            3 AS union_no, 2 AS pagenum, Buy_2.Denno, Buy_2.den_toroku_dt, Buy_2.Customer_name, Buy_2.Customer_name2, Buy_2.Customer_add1, Buy_2.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_2.Customer_add3, Buy_2.Customer_zip, Buy_2.Customer_id, Buy_2.Customer_tel, Buy_2.Customer_nyukin, Buy_2.Customer_hurikomi, Buy_2.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.Customer_id AS Expr1, v_syohin_detail_2.Customer_name AS Expr2, v_syohin_detail_2.Customer_add1 AS Expr3, v_syohin_detail_2.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.Customer_add3 AS Expr5, '送料' AS Syohin_name, 0 AS Syohin_su1, SUM(v_syohin_detail_2.Soryo) AS amount, 0 AS TANKA, v_syohin_detail_2.kibo_hi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType_2.denname, v_syohin_detail_2.nosiprn, v_syohin_detail_2.nosi, CASE isnull(Buy_2.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_2.noshi_name, v_syohin_detail_2.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.sort_no, '2' AS flg, v_syohin_detail_2.haitatsu_kibo_dt, m_company_2.company_cd, m_company_2.company_name, m_company_2.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.company_add1, m_company_2.company_add2, m_company_2.company_tel, m_company_2.company_fax, m_company_2.daihyo_name, 0 AS Soryo, 4 AS kbn, 0 AS Expr6,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         CASE isnull(v_syohin_detail_2.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, m_company_2.company_email, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_2.biko1, Buy_2.biko2, Buy_2.biko3, Buy_2.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_2 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_2 ON v_syohin_detail_2.dentype = DenType_2.dentype AND v_syohin_detail_2.company_cd = DenType_2.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_2 ON v_syohin_detail_2.nosi = m_noshi_2.noshi_cd AND v_syohin_detail_2.company_cd = m_noshi_2.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_2 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_2 ON Buy_2.seikyu_cd = Customer_2.Customer_id AND Buy_2.company_cd = Customer_2.company_cd ON v_syohin_detail_2.Denno = Buy_2.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.den_toroku_dt = Buy_2.den_toroku_dt AND v_syohin_detail_2.company_cd = Buy_2.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_2"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_2.Denno = @denno) AND (Buy_2.den_toroku_dt = @regdt) AND (Buy_2.company_cd = @com) AND (m_company_2.company_cd = @com) AND (v_syohin_detail_2.Soryo <> 0)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "GROUP BY      Buy_2.Denno, Buy_2.den_toroku_dt, Buy_2.Customer_name, Buy_2.Customer_name2, Buy_2.Customer_add1, Buy_2.Customer_add2, Buy_2.Customer_add3, Buy_2.Customer_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_2.Customer_id, Buy_2.Customer_tel, Buy_2.Customer_nyukin, Buy_2.Customer_hurikomi, Buy_2.Nyukin_Status, v_syohin_detail_2.Customer_id, v_syohin_detail_2.Customer_name,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         v_syohin_detail_2.Customer_add1, v_syohin_detail_2.Customer_add2, v_syohin_detail_2.Customer_add3, v_syohin_detail_2.kibo_hi, DenType_2.denname, v_syohin_detail_2.nosiprn, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_2.nosi, Buy_2.keisyo, m_noshi_2.noshi_name, v_syohin_detail_2.row_no, v_syohin_detail_2.sort_no, v_syohin_detail_2.haitatsu_kibo_dt, m_company_2.company_cd, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.company_name, m_company_2.company_zip, m_company_2.company_add1, m_company_2.company_add2, m_company_2.company_tel, m_company_2.company_fax, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_2.daihyo_name, v_syohin_detail_2.keisyo, m_company_2.company_email, Buy_2.biko1, Buy_2.biko2, Buy_2.biko3, Buy_2.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "ORDER BY       pagenum, v_syohin_detail_5.sort_no, v_syohin_detail_5.kbn, union_no, narabi"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@denno", Global.System.Data.SqlDbType.[Decimal], 9, Global.System.Data.ParameterDirection.Input, 11, 0, "Denno", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@regdt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "den_toroku_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT            1 AS union_no, 1 AS pagenum, Buy_5.Denno, Buy_5.den_toroku_dt, Buy_5.Customer_name, Buy_5.Customer_name2, Buy_5.Customer_add1, Buy_5.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_5.Customer_add3, Buy_5.Customer_zip, Buy_5.Customer_id, Buy_5.Customer_tel, Buy_5.Customer_nyukin, Buy_5.Customer_hurikomi, Buy_5.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_id AS todoke_id, v_syohin_detail_5.Customer_name AS todoke_name, v_syohin_detail_5.Customer_add1 AS todoke_add1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Customer_add2 AS todoke_add2, v_syohin_detail_5.Customer_add3 AS todoke_add3, v_syohin_detail_5.syohin_name1 AS Syohin_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.Syohin_su1, v_syohin_detail_5.Syohin_amount1 AS amount, v_syohin_detail_5.Syohin_tanka1 AS TANKA, v_syohin_detail_5.kibo_hi, DenType_5.denname, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.nosiprn, v_syohin_detail_5.nosi, CASE isnull(Buy_5.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_5.noshi_name, v_syohin_detail_5.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.sort_no, '1' AS flg, v_syohin_detail_5.haitatsu_kibo_dt, m_company_5.company_cd, m_company_5.company_name, m_company_5.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_5.company_add1, m_company_5.company_add2, m_company_5.company_tel, m_company_5.company_fax, m_company_5.daihyo_name, v_syohin_detail_5.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.kbn, 0 AS narabi, CASE isnull(v_syohin_detail_5.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Nyukin.nyukin_name, ISNULL(t_seikyu.nyukin_kakutei_flg, N'0') AS nyukin_kakutei_flg, m_company_5.company_email, Buy_5.biko1, Buy_5.biko2, Buy_5.biko3, Buy_5.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_5 ON v_syohin_detail_5.dentype = DenType_5.dentype AND v_syohin_detail_5.company_cd = DenType_5.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_5 ON v_syohin_detail_5.nosi = m_noshi_5.noshi_cd AND v_syohin_detail_5.company_cd = m_noshi_5.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_5 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_5 ON Buy_5.seikyu_cd = Customer_5.Customer_id AND Buy_5.company_cd = Customer_5.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        t_seikyu ON Buy_5.company_cd = t_seikyu.company_cd AND Buy_5.seikyu_no = t_seikyu.seikyu_no AND Buy_5.seikyu_reg_dt = t_seikyu.seikyu_reg_dt LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Nyukin ON t_seikyu.company_cd = Nyukin.company_cd AND t_seikyu.nyukin_cd = Nyukin.nyukin_cd ON v_syohin_detail_5.Denno = Buy_5.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_5.den_toroku_dt = Buy_5.den_toroku_dt AND v_syohin_detail_5.company_cd = Buy_5.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_5"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_5.Denno = @denno) AND (Buy_5.den_toroku_dt = @regdt) AND (Buy_5.company_cd = @com) AND (m_company_5.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 1 AS pagenum, Buy_4.Denno, Buy_4.den_toroku_dt, Buy_4.Customer_name, Buy_4.Customer_name2, Buy_4.Customer_add1, Buy_4.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_4.Customer_add3, Buy_4.Customer_zip, Buy_4.Customer_id, Buy_4.Customer_tel, Buy_4.Customer_nyukin, Buy_4.Customer_hurikomi, Buy_4.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_id AS Expr1, v_syohin_detail_4.Customer_name AS Expr2, v_syohin_detail_4.Customer_add1 AS Expr3, v_syohin_detail_4.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.Customer_add3 AS Expr5, '　' + buy_detail_utiwake.syohin_name AS Syohin_name, 0 AS Expr7, 0 AS amount, buy_detail_utiwake.Syohin_tanka AS TANKA, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.kibo_hi, DenType_4.denname, v_syohin_detail_4.nosiprn, v_syohin_detail_4.nosi, CASE isnull(Buy_4.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_4.noshi_name, buy_detail_utiwake.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake.sort_no, '1' AS flg, v_syohin_detail_4.haitatsu_kibo_dt, m_company_4.company_cd, m_company_4.company_name, m_company_4.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_4.company_add1, m_company_4.company_add2, m_company_4.company_tel, m_company_4.company_fax, m_company_4.daihyo_name, 0 AS Expr6, buy_detail_utiwake.kbn,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         buy_detail_utiwake.narabi_jun, CASE isnull(v_syohin_detail_4.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Nyukin_1.nyukin_name, ISNULL(t_seikyu_1.nyukin_kakutei_flg, '0') AS nyukin_kakutei_flg, m_company_4.company_email, Buy_4.biko1, Buy_4.biko2, Buy_4.biko3, Buy_4.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_4 ON v_syohin_detail_4.dentype = DenType_4.dentype AND v_syohin_detail_4.company_cd = DenType_4.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_4 ON v_syohin_detail_4.nosi = m_noshi_4.noshi_cd AND v_syohin_detail_4.company_cd = m_noshi_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_4 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_4 ON Buy_4.seikyu_cd = Customer_4.Customer_id AND Buy_4.company_cd = Customer_4.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        t_seikyu AS t_seikyu_1 ON Buy_4.company_cd = t_seikyu_1.company_cd AND Buy_4.seikyu_no = t_seikyu_1.seikyu_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_4.seikyu_reg_dt = t_seikyu_1.seikyu_reg_dt LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Nyukin AS Nyukin_1 ON t_seikyu_1.company_cd = Nyukin_1.company_cd AND t_seikyu_1.nyukin_cd = Nyukin_1.nyukin_cd ON v_syohin_detail_4.Denno = Buy_4.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.den_toroku_dt = Buy_4.den_toroku_dt AND v_syohin_detail_4.company_cd = Buy_4.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake ON v_syohin_detail_4.Denno = buy_detail_utiwake.Denno AND v_syohin_detail_4.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.company_cd = buy_detail_utiwake.company_cd AND v_syohin_detail_4.row_no = buy_detail_utiwake.row_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_4.sort_no = buy_detail_utiwake.sort_no AND v_syohin_detail_4.kbn = buy_detail_utiwake.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_4.Denno = @denno) AND (Buy_4.den_toroku_dt = @regdt) AND (Buy_4.company_cd = @com) AND (m_company_4.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            1 AS union_no, 2 AS pagenum, Buy_3.Denno, Buy_3.den_toroku_dt, Buy_3.Customer_name, Buy_3.Customer_name2, Buy_3.Customer_add1, Buy_3.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_3.Customer_add3, Buy_3.Customer_zip, Buy_3.Customer_id, Buy_3.Customer_tel, Buy_3.Customer_nyukin, Buy_3.Customer_hurikomi, Buy_3.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_id AS Expr1, v_syohin_detail_3.Customer_name AS Expr2, v_syohin_detail_3.Customer_add1 AS Expr3, v_syohin_detail_3.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Customer_add3 AS Expr5, v_syohin_detail_3.syohin_name1, v_syohin_detail_3.Syohin_su1, v_syohin_detail_3.Syohin_amount1 AS amount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.Syohin_tanka1 AS TANKA, v_syohin_detail_3.kibo_hi, DenType_3.denname, v_syohin_detail_3.nosiprn, v_syohin_detail_3.nosi, CASE isnull(Buy_3.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_3.noshi_name, v_syohin_detail_3.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.sort_no, '2' AS flg, v_syohin_detail_3.haitatsu_kibo_dt, m_company_3.company_cd, m_company_3.company_name, m_company_3.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_3.company_add1, m_company_3.company_add2, m_company_3.company_tel, m_company_3.company_fax, m_company_3.daihyo_name, v_syohin_detail_3.Soryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.kbn, 0 AS Expr6, CASE isnull(v_syohin_detail_3.keisyo, '') WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Nyukin_2.nyukin_name, ISNULL(t_seikyu_2.nyukin_kakutei_flg, N'0') AS nyukin_kakutei_flg, m_company_3.company_email, Buy_3.biko1, Buy_3.biko2, Buy_3.biko3, Buy_3.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_3 ON v_syohin_detail_3.dentype = DenType_3.dentype AND v_syohin_detail_3.company_cd = DenType_3.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_3 ON v_syohin_detail_3.nosi = m_noshi_3.noshi_cd AND v_syohin_detail_3.company_cd = m_noshi_3.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_3 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_3 ON Buy_3.seikyu_cd = Customer_3.Customer_id AND Buy_3.company_cd = Customer_3.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        t_seikyu AS t_seikyu_2 ON Buy_3.company_cd = t_seikyu_2.company_cd AND Buy_3.seikyu_no = t_seikyu_2.seikyu_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_3.seikyu_reg_dt = t_seikyu_2.seikyu_reg_dt LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Nyukin AS Nyukin_2 ON t_seikyu_2.company_cd = Nyukin_2.company_cd AND t_seikyu_2.nyukin_cd = Nyukin_2.nyukin_cd ON v_syohin_detail_3.Denno = Buy_3.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_3.den_toroku_dt = Buy_3.den_toroku_dt AND v_syohin_detail_3.company_cd = Buy_3.company_cd CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_3"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_3.Denno = @denno) AND (Buy_3.den_toroku_dt = @regdt) AND (Buy_3.company_cd = @com) AND (m_company_3.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "SELECT            2 AS union_no, 2 AS pagenum, Buy_1.Denno, Buy_1.den_toroku_dt, Buy_1.Customer_name, Buy_1.Customer_name2, Buy_1.Customer_add1, Buy_1.Customer_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.Customer_add3, Buy_1.Customer_zip, Buy_1.Customer_id, Buy_1.Customer_tel, Buy_1.Customer_nyukin, Buy_1.Customer_hurikomi, Buy_1.Nyukin_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_id AS Expr1, v_syohin_detail_1.Customer_name AS Expr2, v_syohin_detail_1.Customer_add1 AS Expr3, v_syohin_detail_1.Customer_add2 AS Expr4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.Customer_add3 AS Expr5, '　' + buy_detail_utiwake_1.syohin_name AS Syohin_name, 0 AS Expr7, 0 AS amount, buy_detail_utiwake_1.Syohin_tanka AS TANKA, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.kibo_hi, DenType_1.denname, v_syohin_detail_1.nosiprn, v_syohin_detail_1.nosi, CASE isnull(Buy_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS Customer_keisyo, m_noshi_1.noshi_name, buy_detail_utiwake_1.row_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.sort_no, '2' AS flg, v_syohin_detail_1.haitatsu_kibo_dt, m_company_1.company_cd, m_company_1.company_name, m_company_1.company_zip, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company_1.company_add1, m_company_1.company_add2, m_company_1.company_tel, m_company_1.company_fax, m_company_1.daihyo_name, 0 AS Expr6, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake_1.kbn, buy_detail_utiwake_1.narabi_jun, CASE isnull(v_syohin_detail_1.keisyo, '') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        WHEN '001' THEN '様' WHEN '002' THEN '御中' WHEN '003' THEN '先生' ELSE '' END AS todoke_keisyo, Nyukin_3.nyukin_name, ISNULL(t_seikyu_3.nyukin_kakutei_flg, '0') "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        AS nyukin_kakutei_flg, m_company_1.company_email, Buy_1.biko1, Buy_1.biko2, Buy_1.biko3, Buy_1.biko4"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM              v_syohin_detail AS v_syohin_detail_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        DenType AS DenType_1 ON v_syohin_detail_1.dentype = DenType_1.dentype AND v_syohin_detail_1.company_cd = DenType_1.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_noshi AS m_noshi_1 ON v_syohin_detail_1.nosi = m_noshi_1.noshi_cd AND v_syohin_detail_1.company_cd = m_noshi_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy AS Buy_1 LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Customer AS Customer_1 ON Buy_1.seikyu_cd = Customer_1.Customer_id AND Buy_1.company_cd = Customer_1.company_cd LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        t_seikyu AS t_seikyu_3 ON Buy_1.company_cd = t_seikyu_3.company_cd AND Buy_1.seikyu_no = t_seikyu_3.seikyu_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Buy_1.seikyu_reg_dt = t_seikyu_3.seikyu_reg_dt LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        Nyukin AS Nyukin_3 ON t_seikyu_3.company_cd = Nyukin_3.company_cd AND t_seikyu_3.nyukin_cd = Nyukin_3.nyukin_cd ON v_syohin_detail_1.Denno = Buy_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = Buy_1.den_toroku_dt AND v_syohin_detail_1.company_cd = Buy_1.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        buy_detail_utiwake AS buy_detail_utiwake_1 ON v_syohin_detail_1.Denno = buy_detail_utiwake_1.Denno AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.den_toroku_dt = buy_detail_utiwake_1.den_toroku_dt AND v_syohin_detail_1.company_cd = buy_detail_utiwake_1.company_cd AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.row_no = buy_detail_utiwake_1.row_no AND v_syohin_detail_1.sort_no = buy_detail_utiwake_1.sort_no AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        v_syohin_detail_1.kbn = buy_detail_utiwake_1.kbn CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                        m_company AS m_company_1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE             (Buy_1.Denno = @denno) AND (Buy_1.den_toroku_dt = @regdt) AND (Buy_1.company_cd = @com) AND (m_company_1.company_cd = @com)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "ORDER BY       pagenum, v_syohin_detail_5.sort_no, v_syohin_detail_5.kbn, union_no, narabi"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@denno", Global.System.Data.SqlDbType.[Decimal], 9, Global.System.Data.ParameterDirection.Input, 11, 0, "Denno", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@regdt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "den_toroku_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_hassou.NohinsyoDataTable, ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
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
        Public Overloads Overridable Function GetData(ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Ds_hassou.NohinsyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_hassou.NohinsyoDataTable = New Ds_hassou.NohinsyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As Ds_hassou.NohinsyoDataTable, ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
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
        Public Overloads Overridable Function GetDataBy(ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Ds_hassou.NohinsyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_hassou.NohinsyoDataTable = New Ds_hassou.NohinsyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy1(ByVal dataTable As Ds_hassou.NohinsyoDataTable, ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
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
        Public Overloads Overridable Function GetDataBy2(ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Ds_hassou.NohinsyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_hassou.NohinsyoDataTable = New Ds_hassou.NohinsyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillNohinsyoYoko(ByVal dataTable As Ds_hassou.NohinsyoDataTable, ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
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
        Public Overloads Overridable Function GetDataBy1(ByVal denno As Decimal, ByVal regdt As Date, ByVal com As String) As Ds_hassou.NohinsyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(regdt,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_hassou.NohinsyoDataTable = New Ds_hassou.NohinsyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set
                For i As Integer = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
    End Class
    
End Namespace
