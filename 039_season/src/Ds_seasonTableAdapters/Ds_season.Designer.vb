Namespace Ds_seasonTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class tyumon_rireki_dTableAdapter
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
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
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
            tableMapping.DataSetTable = "tyumon_rireki_d"
            tableMapping.ColumnMappings.Add("sortno", "sortno")
            tableMapping.ColumnMappings.Add("syohin_cd", "syohin_cd")
            tableMapping.ColumnMappings.Add("syohin_name", "syohin_name")
            tableMapping.ColumnMappings.Add("syohin_tanka", "syohin_tanka")
            tableMapping.ColumnMappings.Add("irai_id", "irai_id")
            tableMapping.ColumnMappings.Add("todoke_id", "todoke_id")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.season.My.MySettings.Default.TAKUHAIConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT          1 AS sortno, v_syohin_detail.syohin_id1 AS syohin_cd, " & _ 
                vbCrLf & "                      v_syohin_detail.syohin_name1 AS syohin_name, " & _ 
                vbCrLf & "                      v_syohin_detail.Syohin_tanka1 AS syohin_tanka, Buy.Custo" & _ 
                "mer_id AS irai_id, " & vbCrLf & "                      v_syohin_detail.Customer_id AS todo" & _ 
                "ke_id" & vbCrLf & "FROM            v_syohin_detail LEFT OUTER JOIN" & vbCrLf & "              " & _ 
                "        m_syohin ON v_syohin_detail.company_cd = m_syohin.company_cd AND " & vbCrLf & "    " & _ 
                "                  v_syohin_detail.syohin_id1 = m_syohin.syohin_cd INNER JOIN" & vbCrLf & "        " & _ 
                "              Buy ON v_syohin_detail.Denno = Buy.Denno AND " & vbCrLf & "                     " & _ 
                " v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND " & vbCrLf & "                      v_" & _ 
                "syohin_detail.company_cd = Buy.company_cd" & vbCrLf & "WHERE           (v_syohin_detail.co" & _ 
                "mpany_cd = @com) AND " & vbCrLf & "                      (v_syohin_detail.den_toroku_dt BET" & _ 
                "WEEN @dt_s AND @dt_e)" & vbCrLf & "GROUP BY     v_syohin_detail.syohin_name1, v_syohin_de" & _ 
                "tail.Syohin_tanka1, " & vbCrLf & "                      v_syohin_detail.syohin_id1, Buy.Cust" & _ 
                "omer_id, v_syohin_detail.Customer_id" & vbCrLf & "UNION ALL" & vbCrLf & "SELECT          2 AS s" & _ 
                "ortno, '' AS syohin_cd, '' AS syohin_name, NULL AS syohin_tanka, " & vbCrLf & "           " & _ 
                "           Irainin_id AS irai_id, Todoke_id AS todoke_id" & vbCrLf & "FROM            Combin" & _ 
                "ation" & vbCrLf & "WHERE           (company_cd = @com)" & vbCrLf & "UNION ALL" & vbCrLf & "SELEC" & _ 
                "T          3 AS sortno, '' AS syohin_cd, '' AS syohin_name, NULL AS syohin_tanka, " & _ 
                vbCrLf & "                      Irainin_id AS irai_id, Todoke_id AS todoke_id" & vbCrLf & "FR" & _ 
                "OM            Combination AS Combination_1" & vbCrLf & "WHERE           (company_cd = @co" & _ 
                "m)" & vbCrLf & "ORDER BY     sortno, v_syohin_detail.syohin_id1"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_season.tyumon_rireki_dDataTable, ByVal com As String, ByVal dt_s As Date, ByVal dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(dt_e,Date)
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
        Public Overloads Overridable Function GetData(ByVal com As String, ByVal dt_s As Date, ByVal dt_e As Date) As Ds_season.tyumon_rireki_dDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(dt_e,Date)
            Dim dataTable As Ds_season.tyumon_rireki_dDataTable = New Ds_season.tyumon_rireki_dDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class tyumonsyoTableAdapter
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
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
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
            tableMapping.DataSetTable = "tyumonsyo"
            tableMapping.ColumnMappings.Add("irai_id", "irai_id")
            tableMapping.ColumnMappings.Add("irai_name", "irai_name")
            tableMapping.ColumnMappings.Add("irai_kana", "irai_kana")
            tableMapping.ColumnMappings.Add("irai_zip", "irai_zip")
            tableMapping.ColumnMappings.Add("irai_add1", "irai_add1")
            tableMapping.ColumnMappings.Add("irai_add2", "irai_add2")
            tableMapping.ColumnMappings.Add("irai_add3", "irai_add3")
            tableMapping.ColumnMappings.Add("irai_tel", "irai_tel")
            tableMapping.ColumnMappings.Add("irai_fax", "irai_fax")
            tableMapping.ColumnMappings.Add("irai_keisyo", "irai_keisyo")
            tableMapping.ColumnMappings.Add("irai_name2", "irai_name2")
            tableMapping.ColumnMappings.Add("row_no", "row_no")
            tableMapping.ColumnMappings.Add("todoke_id", "todoke_id")
            tableMapping.ColumnMappings.Add("todoke_name", "todoke_name")
            tableMapping.ColumnMappings.Add("todoke_kana", "todoke_kana")
            tableMapping.ColumnMappings.Add("todoke_zip", "todoke_zip")
            tableMapping.ColumnMappings.Add("todoke_add1", "todoke_add1")
            tableMapping.ColumnMappings.Add("todoke_add2", "todoke_add2")
            tableMapping.ColumnMappings.Add("todoke_add3", "todoke_add3")
            tableMapping.ColumnMappings.Add("todoke_tel", "todoke_tel")
            tableMapping.ColumnMappings.Add("todoke_fax", "todoke_fax")
            tableMapping.ColumnMappings.Add("todoke_email", "todoke_email")
            tableMapping.ColumnMappings.Add("todoke_keisyo", "todoke_keisyo")
            tableMapping.ColumnMappings.Add("todoke_name2", "todoke_name2")
            tableMapping.ColumnMappings.Add("syohin_cd", "syohin_cd")
            tableMapping.ColumnMappings.Add("suryo", "suryo")
            tableMapping.ColumnMappings.Add("haitatsu_dt", "haitatsu_dt")
            tableMapping.ColumnMappings.Add("syohin_name", "syohin_name")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("company_zip", "company_zip")
            tableMapping.ColumnMappings.Add("company_add1", "company_add1")
            tableMapping.ColumnMappings.Add("company_add2", "company_add2")
            tableMapping.ColumnMappings.Add("company_tel", "company_tel")
            tableMapping.ColumnMappings.Add("company_fax", "company_fax")
            tableMapping.ColumnMappings.Add("company_bank", "company_bank")
            tableMapping.ColumnMappings.Add("company_bankaccount_no", "company_bankaccount_no")
            tableMapping.ColumnMappings.Add("daihyo_name", "daihyo_name")
            tableMapping.ColumnMappings.Add("company_yubinaccount_no", "company_yubinaccount_no")
            tableMapping.ColumnMappings.Add("company_bankaccount_name", "company_bankaccount_name")
            tableMapping.ColumnMappings.Add("company_email", "company_email")
            tableMapping.ColumnMappings.Add("company_bank_branch", "company_bank_branch")
            tableMapping.ColumnMappings.Add("company_yubinaccount_name", "company_yubinaccount_name")
            tableMapping.ColumnMappings.Add("furikomi1_flg", "furikomi1_flg")
            tableMapping.ColumnMappings.Add("furikomi1_item1", "furikomi1_item1")
            tableMapping.ColumnMappings.Add("furikomi1_item2", "furikomi1_item2")
            tableMapping.ColumnMappings.Add("furikomi1_item3", "furikomi1_item3")
            tableMapping.ColumnMappings.Add("furikomi1_item4", "furikomi1_item4")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.season.My.MySettings.Default.TAKUHAIConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            w_tyumon.irai_cd AS irai_id, Customer_a.Customer_name AS irai_name, Customer_a.Customer_kana AS irai_kana, Customer_a.Customer_zip AS irai_zip, Customer_a.Customer_add1 AS irai_add1, " & vbCrLf & _ 
                "                        Customer_a.Customer_add2 AS irai_add2, Customer_a.Customer_add3 AS irai_add3, Customer_a.Customer_tel AS irai_tel, Customer_a.Customer_fax AS irai_fax, Customer_a.keisyo AS irai_keisyo, " & vbCrLf & _ 
                "                        Customer_a.Customer_name2 AS irai_name2, w_tyumon.row_no, w_tyumon.todoke_cd AS todoke_id, Customer_b.Customer_name AS todoke_name, Customer_b.Customer_kana AS todoke_kana, " & vbCrLf & _ 
                "                        Customer_b.Customer_zip AS todoke_zip, Customer_b.Customer_add1 AS todoke_add1, Customer_b.Customer_add2 AS todoke_add2, Customer_b.Customer_add3 AS todoke_add3, Customer_b.Customer_tel AS todoke_tel, " & vbCrLf & _ 
                "                        Customer_b.Customer_fax AS todoke_fax, Customer_b.Customer_email AS todoke_email, Customer_b.keisyo AS todoke_keisyo, Customer_b.Customer_name2 AS todoke_name2, w_tyumon.syohin_cd, w_tyumon.suryo, " & vbCrLf & _ 
                "                        w_tyumon.haitatsu_dt," & vbCrLf & _ 
                "                            (SELECT            syohin_name" & vbCrLf & _ 
                "                               FROM              m_syohin" & vbCrLf & _ 
                "                               WHERE             (syohin_cd = w_tyumon.syohin_cd) AND (company_cd = w_tyumon.company_cd)) AS syohin_name, m_company.company_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, " & vbCrLf & _ 
                "                        m_company.company_tel, m_company.company_fax, m_company.company_bank, m_company.company_bankaccount_no, m_company.daihyo_name, m_company.company_yubinaccount_no, m_company.company_bankaccount_name, " & vbCrLf & _ 
                "                        m_company.company_email, m_company.company_bank_branch, m_company.company_yubinaccount_name," & vbCrLf & _ 
                "                            (SELECT            CASE c.company_bank_flg WHEN '1' THEN 1 ELSE 0 END + CASE c.company_bank_flg2 WHEN '1' THEN 1 ELSE 0 END + CASE c.company_yubinaccount_flg WHEN '1' THEN 2 ELSE 0 END + CASE c.company_yubinaccount_flg2" & vbCrLf & _ 
                "                                                        WHEN '1' THEN 2 ELSE 0 END AS Expr1" & vbCrLf & _ 
                "                               FROM              m_company AS c" & vbCrLf & _ 
                "                               WHERE             (company_cd = m_company.company_cd)) AS furikomi1_flg, LTRIM(ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bank" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bank2" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg2 = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            '郵便局' AS Expr1" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_yubinaccount_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            '郵便局' AS Expr1" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_yubinaccount_flg2 = '1')), N'')) AS furikomi1_item1, LTRIM(ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bank_branch" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bank_branch2" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg2 = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            REPLACE(SUBSTRING(CONVERT(NCHAR(13), company_yubinaccount_no), 1, 5), ' ', '') + '-' + REPLACE(SUBSTRING(CONVERT(NCHAR(13), company_yubinaccount_no), 6, 1), ' ', '') " & vbCrLf & _ 
                "                                                         + '-' + REPLACE(SUBSTRING(CONVERT(NCHAR(13), company_yubinaccount_no), 7, 7), ' ', '') AS Expr1" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_yubinaccount_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            REPLACE(SUBSTRING(CONVERT(NCHAR(14), company_yubinaccount_no2), 1, 5), ' ', '') + '-' + REPLACE(SUBSTRING(CONVERT(NCHAR(14), company_yubinaccount_no2), 6, 1), ' ', '') " & vbCrLf & _ 
                "                                                         + '-' + REPLACE(SUBSTRING(CONVERT(NCHAR(14), company_yubinaccount_no2), 7, 8), ' ', '') AS Expr1" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_yubinaccount_flg2 = '1')), N'')) AS furikomi1_item2, LTRIM(ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bankaccount_no" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bankaccount_no2" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg2 = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_yubinaccount_name" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_yubinaccount_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_yubinaccount_name2" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_yubinaccount_flg2 = '1')), N'')) AS furikomi1_item3, LTRIM(ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bankaccount_name" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg = '1')), N'') + ISNULL" & vbCrLf & _ 
                "                            ((SELECT            company_bankaccount_name2" & vbCrLf & _ 
                "                                 FROM              m_company AS c" & vbCrLf & _ 
                "                                 WHERE             (company_cd = m_company.company_cd) AND (company_bank_flg2 = '1')), N'')) AS furikomi1_item4" & vbCrLf & _ 
                "FROM              Customer AS Customer_a INNER JOIN" & vbCrLf & _ 
                "                        w_tyumon ON Customer_a.company_cd = w_tyumon.company_cd AND Customer_a.Customer_id = w_tyumon.irai_cd INNER JOIN" & vbCrLf & _ 
                "                        Customer AS Customer_b ON w_tyumon.company_cd = Customer_b.company_cd AND w_tyumon.todoke_cd = Customer_b.Customer_id CROSS JOIN" & vbCrLf & _ 
                "                        m_company" & vbCrLf & _ 
                "WHERE             (w_tyumon.company_cd = @com) AND (w_tyumon.sysuser = SYSTEM_USER) AND (m_company.company_cd = @com)" & vbCrLf & _ 
                "ORDER BY       w_tyumon.autoid, todoke_kana, todoke_name, todoke_id"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_season.tyumonsyoDataTable, ByVal com As String) As Integer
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
        Public Overloads Overridable Function GetData(ByVal com As String) As Ds_season.tyumonsyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            Dim dataTable As Ds_season.tyumonsyoDataTable = New Ds_season.tyumonsyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set
                Dim i As Integer = 0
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
