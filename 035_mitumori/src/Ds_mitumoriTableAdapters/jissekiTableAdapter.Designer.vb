Namespace Ds_mitumoriTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class jissekiTableAdapter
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
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "jisseki"
            tableMapping.ColumnMappings.Add("unionno", "unionno")
            tableMapping.ColumnMappings.Add("mitu", "mitu")
            tableMapping.ColumnMappings.Add("Customer_id", "Customer_id")
            tableMapping.ColumnMappings.Add("Customer_name", "Customer_name")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("m1", "m1")
            tableMapping.ColumnMappings.Add("m2", "m2")
            tableMapping.ColumnMappings.Add("m3", "m3")
            tableMapping.ColumnMappings.Add("m4", "m4")
            tableMapping.ColumnMappings.Add("m5", "m5")
            tableMapping.ColumnMappings.Add("m6", "m6")
            tableMapping.ColumnMappings.Add("maezan", "maezan")
            tableMapping.ColumnMappings.Add("tuki1", "tuki1")
            tableMapping.ColumnMappings.Add("tuki2", "tuki2")
            tableMapping.ColumnMappings.Add("tuki3", "tuki3")
            tableMapping.ColumnMappings.Add("tuki4", "tuki4")
            tableMapping.ColumnMappings.Add("tuki5", "tuki5")
            tableMapping.ColumnMappings.Add("tuki6", "tuki6")
            tableMapping.ColumnMappings.Add("maezann", "maezann")
            tableMapping.ColumnMappings.Add("tuki1n", "tuki1n")
            tableMapping.ColumnMappings.Add("tuki2n", "tuki2n")
            tableMapping.ColumnMappings.Add("tuki3n", "tuki3n")
            tableMapping.ColumnMappings.Add("tuki4n", "tuki4n")
            tableMapping.ColumnMappings.Add("tuki5n", "tuki5n")
            tableMapping.ColumnMappings.Add("tuki6n", "tuki6n")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = Global.mitumori.My.MySettings.Default.TAKUHAI2008ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            1 AS unionno, '請求' AS mitu, temp_1.Customer_id, Customer_name, company_name, CAST(DATEADD(month, 0, @dt_s) AS datetime) AS m1, CAST(DATEADD(month, 1, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "AS datetime) AS m2, CAST(DATEADD(month, 2, @dt_s) AS datetime) AS m3, CAST(DATEADD(month, 3, @dt_s) AS datetime) AS m4, CAST(DATEADD(month, 4, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "AS datetime) AS m5, CAST(DATEADD(month, 5, @dt_s) AS datetime) AS m6," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(maed.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS mae INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS maed ON maed.company_cd = mae.company_cd AND maed.jutyu_no = mae.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "maed.jutyu_reg_dt = mae.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (mae.company_cd = temp_1.company_cd) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(mae.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(mae.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(mae.seikyu_dt < @dt_s )), 0) AS maezan," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(t_jutyu_d_12.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_14 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_12 ON t_jutyu_h_14.company_cd = t_jutyu_d_12.company_cd AND t_jutyu_h_14.jutyu_no = t_jutyu_d_12.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "t_jutyu_h_14.jutyu_reg_dt = t_jutyu_d_12.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (t_jutyu_h_14.company_cd = temp_1.company_cd) AND (t_jutyu_h_14.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_14.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(t_jutyu_h_14.seikyu_dt BETWEEN DATEADD(month, 0, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 0, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "0, @dt_s))))), 0) AS tuki1," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(t_jutyu_d_11.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_13 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_11 ON t_jutyu_h_13.company_cd = t_jutyu_d_11.company_cd AND t_jutyu_h_13.jutyu_no = t_jutyu_d_11.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "t_jutyu_h_13.jutyu_reg_dt = t_jutyu_d_11.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (t_jutyu_h_13.company_cd = temp_1.company_cd) AND (t_jutyu_h_13.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_13.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(t_jutyu_h_13.seikyu_dt BETWEEN DATEADD(month, 1, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 1, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "1, @dt_s))))), 0) AS tuki2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(t_jutyu_d_10.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_12 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_10 ON t_jutyu_h_12.company_cd = t_jutyu_d_10.company_cd AND t_jutyu_h_12.jutyu_no = t_jutyu_d_10.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "t_jutyu_h_12.jutyu_reg_dt = t_jutyu_d_10.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (t_jutyu_h_12.company_cd = temp_1.company_cd) AND (t_jutyu_h_12.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_12.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(t_jutyu_h_12.seikyu_dt BETWEEN DATEADD(month, 2, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 2, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "2, @dt_s))))), 0) AS tuki3, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(t_jutyu_d_9.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_11 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_9 ON t_jutyu_h_11.company_cd = t_jutyu_d_9.company_cd AND t_jutyu_h_11.jutyu_no = t_jutyu_d_9.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "t_jutyu_h_11.jutyu_reg_dt = t_jutyu_d_9.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (t_jutyu_h_11.company_cd = temp_1.company_cd) AND (t_jutyu_h_11.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_11.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(t_jutyu_h_11.seikyu_dt BETWEEN DATEADD(month, 3, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 3, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "3, @dt_s))))), 0) AS tuki4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(t_jutyu_d_8.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_10 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_8 ON t_jutyu_h_10.company_cd = t_jutyu_d_8.company_cd AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " t_jutyu_h_10.jutyu_no = t_jutyu_d_8.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "t_jutyu_h_10.jutyu_reg_dt = t_jutyu_d_8.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (t_jutyu_h_10.company_cd = temp_1.company_cd) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " (t_jutyu_h_10.Customer_id = temp_1.Customer_id) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  (t_jutyu_h_10.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(t_jutyu_h_10.seikyu_dt BETWEEN DATEADD(month, 4, @dt_s) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " DATEADD(day, - DAY(DATEADD(month, 4, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "4, @dt_s))))), 0) AS tuki5," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(t_jutyu_d_7.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_9 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_7 ON t_jutyu_h_9.company_cd = t_jutyu_d_7.company_cd AND t_jutyu_h_9.jutyu_no = t_jutyu_d_7.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "t_jutyu_h_9.jutyu_reg_dt = t_jutyu_d_7.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (t_jutyu_h_9.company_cd = temp_1.company_cd) AND (t_jutyu_h_9.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_9.seikyu_print_flg = '1') AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(t_jutyu_h_9.seikyu_dt BETWEEN DATEADD(month, 5, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 5, @dt_s)), DATEADD(month, 1, DATEADD(month, 5, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "@dt_s))))), 0) AS tuki6," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM  (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt < @dt_s  and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt < @dt_s  and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt < @dt_s  and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (nyukintemp.company_cd = temp_1.company_cd) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt < @dt_s )), 0) AS maezann," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM  (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt between @dt_s and @dt_e and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (nyukintemp.company_cd = temp_1.company_cd) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt BETWEEN DATEADD(month, 0, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 0, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "0, @dt_s))))), 0) AS tuki1n," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM  (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt between @dt_s and @dt_e and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (nyukintemp.company_cd = temp_1.company_cd) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " (nyukintemp.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt BETWEEN DATEADD(month, 1, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 1, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "1, @dt_s))))), 0) AS tuki2n, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt between @dt_s and @dt_e and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (nyukintemp.company_cd = temp_1.company_cd) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt BETWEEN DATEADD(month, 2, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 2, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "2, @dt_s))))), 0) AS tuki3n, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM  (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt between @dt_s and @dt_e and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (nyukintemp.company_cd = temp_1.company_cd) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt BETWEEN DATEADD(month, 3, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 3, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "3, @dt_s))))), 0) AS tuki4n, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM   (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt between @dt_s and @dt_e and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (nyukintemp.company_cd = temp_1.company_cd) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " (nyukintemp.Customer_id = temp_1.Customer_id) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt BETWEEN DATEADD(month, 4, @dt_s) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " DATEADD(day, - DAY(DATEADD(month, 4, @dt_s)), DATEADD(month, 1, DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "4, @dt_s))))), 0) AS tuki5n," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "((SELECT            SUM(nyukintemp.nyukin_amount) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM  (select [company_cd],[jutyu_no],[jutyu_reg_dt],[t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "[nyukin_dt],[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " nyukin_dt between @dt_s and @dt_e and company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt], [t_jutyu_h].Customer_id," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[nyukin_dt],jn.[nyukin_amount],[nyukin_kakutei_flg]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.nyukin_dt between @dt_s and @dt_e and jn.company_cd = @com ) as nyukintemp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE    (nyukintemp.company_cd = temp_1.company_cd) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.Customer_id = temp_1.Customer_id) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(nyukintemp.nyukin_dt BETWEEN DATEADD(month, 5, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 5, @dt_s)), DATEADD(month, 1, DATEADD(month, 5, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "@dt_s))))), 0) AS tuki6n" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(SELECT            t_jutyu_h_1.company_cd, t_jutyu_h_1.Customer_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Customer_1.Customer_name, m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              t_jutyu_h AS t_jutyu_h_1 LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Customer AS Customer_1 ON t_jutyu_h_1.company_cd = Customer_1.company_cd AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " t_jutyu_h_1.Customer_id = Customer_1.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "m_company AS m_company_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE             (m_company_1.company_cd = @com) AND (t_jutyu_h_1.company_cd = @com) AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " seikyu_print_flg = '1'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "GROUP BY      t_jutyu_h_1.company_cd, t_jutyu_h_1.Customer_id, Customer_1.Customer_name, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "UNION" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "select [t_jutyu_h].company_cd, [t_jutyu_h].Customer_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Customer_1.Customer_name, m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_h] LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Customer AS Customer_1 ON [t_jutyu_h].company_cd = Customer_1.company_cd AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " [t_jutyu_h].Customer_id = Customer_1.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "m_company AS m_company_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where not Exists " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "(select jn.[company_cd], jn.[jutyu_no],jn.[jutyu_reg_dt]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.company_cd = @com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " ) And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  [t_jutyu_h].company_cd = @com and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " (m_company_1.company_cd = @com)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " GROUP BY      [t_jutyu_h].company_cd, [t_jutyu_h].Customer_id, Customer_1.Customer_name, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " UNION " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " select [t_jutyu_h].company_cd, [t_jutyu_h].Customer_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Customer_1.Customer_name, m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "From [dbo].[t_jutyu_nyukin] jn Inner Join t_jutyu_h on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "jn.[company_cd] = [t_jutyu_h].[company_cd] And" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_no] = [t_jutyu_h].[jutyu_no] and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " jn.[jutyu_reg_dt] = [t_jutyu_h].[jutyu_reg_dt] LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Customer AS Customer_1 ON [t_jutyu_h].company_cd = Customer_1.company_cd AND" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " [t_jutyu_h].Customer_id = Customer_1.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "m_company AS m_company_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " Where  jn.company_cd = @com and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " (m_company_1.company_cd = @com)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  GROUP BY      [t_jutyu_h].company_cd, [t_jutyu_h].Customer_id, Customer_1.Customer_name, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                ") AS temp_1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "  GROUP BY      temp_1.company_cd, temp_1.Customer_id, temp_1.Customer_name, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY       temp_1.Customer_id"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_mitumori.jissekiDataTable, ByVal dt_s As Date, ByVal com As String, ByVal dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(com,String)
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
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal dt_s As Date, ByVal com As String, ByVal dt_e As Global.System.Nullable(Of Date)) As Ds_mitumori.jissekiDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(com,String)
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_mitumori.jissekiDataTable = New Ds_mitumori.jissekiDataTable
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
