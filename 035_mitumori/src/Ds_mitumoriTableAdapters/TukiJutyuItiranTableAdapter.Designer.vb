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
    Public Class TukiJutyuItiranTableAdapter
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
            tableMapping.DataSetTable = "TukiJutyuItiran"
            tableMapping.ColumnMappings.Add("union_no", "union_no")
            tableMapping.ColumnMappings.Add("mitu", "mitu")
            tableMapping.ColumnMappings.Add("Customer_id", "Customer_id")
            tableMapping.ColumnMappings.Add("Customer_name", "Customer_name")
            tableMapping.ColumnMappings.Add("m1", "m1")
            tableMapping.ColumnMappings.Add("m2", "m2")
            tableMapping.ColumnMappings.Add("m3", "m3")
            tableMapping.ColumnMappings.Add("m4", "m4")
            tableMapping.ColumnMappings.Add("m5", "m5")
            tableMapping.ColumnMappings.Add("m6", "m6")
            tableMapping.ColumnMappings.Add("m7", "m7")
            tableMapping.ColumnMappings.Add("m8", "m8")
            tableMapping.ColumnMappings.Add("m9", "m9")
            tableMapping.ColumnMappings.Add("m10", "m10")
            tableMapping.ColumnMappings.Add("m11", "m11")
            tableMapping.ColumnMappings.Add("m12", "m12")
            tableMapping.ColumnMappings.Add("tuki1", "tuki1")
            tableMapping.ColumnMappings.Add("tuki2", "tuki2")
            tableMapping.ColumnMappings.Add("tuki3", "tuki3")
            tableMapping.ColumnMappings.Add("tuki4", "tuki4")
            tableMapping.ColumnMappings.Add("tuki5", "tuki5")
            tableMapping.ColumnMappings.Add("tuki6", "tuki6")
            tableMapping.ColumnMappings.Add("tuki7", "tuki7")
            tableMapping.ColumnMappings.Add("tuki8", "tuki8")
            tableMapping.ColumnMappings.Add("tuki9", "tuki9")
            tableMapping.ColumnMappings.Add("tuki10", "tuki10")
            tableMapping.ColumnMappings.Add("tuki11", "tuki11")
            tableMapping.ColumnMappings.Add("tuki12", "tuki12")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAI2008ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            0 AS union_no, '見積' AS mitu, Customer_id, Customer_name, company_name, CAST(DATEADD(month, 0, @dt_s) AS datetime) AS m1, CAST(DATEADD(month, 1, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m2, CAST(DATEADD(month, 2, @dt_s) AS datetime) AS m3, CAST(DATEADD(month, 3, @dt_s) AS datetime) AS m4, CAST(DATEADD(month, 4, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m5, CAST(DATEADD(month, 5, @dt_s) AS datetime) AS m6, CAST(DATEADD(month, 6, @dt_s) AS datetime) AS m7, CAST(DATEADD(month, 7, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m8, CAST(DATEADD(month, 8, @dt_s) AS datetime) AS m9, CAST(DATEADD(month, 9, @dt_s) AS datetime) AS m10, CAST(DATEADD(month, 10, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m11, CAST(DATEADD(month, 11, @dt_s) AS datetime) AS m12, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d ON t_mitumori_h.company_cd = t_mitumori_d.company_cd AND t_mitumori_h.mitumori_no = t_mitumori_d.mitumori_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h.reg_dt = t_mitumori_d.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h.company_cd = temp.company_cd) AND (t_mitumori_h.Customer_id = temp.Customer_id) AND (t_mitumori_h.sakusei_dt BETWEEN DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         0, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 0, @dt_s)), DATEADD(month, 1, DATEADD(month, 0, @dt_s))))), 0) AS tuki1, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_11.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_13 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_11 ON t_mitumori_h_13.company_cd = t_mitumori_d_11.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_13.mitumori_no = t_mitumori_d_11.mitumori_no AND t_mitumori_h_13.reg_dt = t_mitumori_d_11.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_13.company_cd = temp.company_cd) AND (t_mitumori_h_13.Customer_id = temp.Customer_id) AND (t_mitumori_h_13.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 1, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 1, @dt_s)), DATEADD(month, 1, DATEADD(month, 1, @dt_s))))), 0) AS tuki2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_10.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_12 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_10 ON t_mitumori_h_12.company_cd = t_mitumori_d_10.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_12.mitumori_no = t_mitumori_d_10.mitumori_no AND t_mitumori_h_12.reg_dt = t_mitumori_d_10.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_12.company_cd = temp.company_cd) AND (t_mitumori_h_12.Customer_id = temp.Customer_id) AND (t_mitumori_h_12.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 2, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 2, @dt_s)), DATEADD(month, 1, DATEADD(month, 2, @dt_s))))), 0) AS tuki3, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_9.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_11 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_9 ON t_mitumori_h_11.company_cd = t_mitumori_d_9.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_11.mitumori_no = t_mitumori_d_9.mitumori_no AND t_mitumori_h_11.reg_dt = t_mitumori_d_9.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_11.company_cd = temp.company_cd) AND (t_mitumori_h_11.Customer_id = temp.Customer_id) AND (t_mitumori_h_11.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 3, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 3, @dt_s)), DATEADD(month, 1, DATEADD(month, 3, @dt_s))))), 0) AS tuki4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_8.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_10 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_8 ON t_mitumori_h_10.company_cd = t_mitumori_d_8.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_10.mitumori_no = t_mitumori_d_8.mitumori_no AND t_mitumori_h_10.reg_dt = t_mitumori_d_8.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_10.company_cd = temp.company_cd) AND (t_mitumori_h_10.Customer_id = temp.Customer_id) AND (t_mitumori_h_10.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 4, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 4, @dt_s)), DATEADD(month, 1, DATEADD(month, 4, @dt_s))))), 0) AS tuki5, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_7.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_9 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_7 ON t_mitumori_h_9.company_cd = t_mitumori_d_7.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_9.mitumori_no = t_mitumori_d_7.mitumori_no AND t_mitumori_h_9.reg_dt = t_mitumori_d_7.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_9.company_cd = temp.company_cd) AND (t_mitumori_h_9.Customer_id = temp.Customer_id) AND (t_mitumori_h_9.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 5, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 5, @dt_s)), DATEADD(month, 1, DATEADD(month, 5, @dt_s))))), 0) AS tuki6, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_6.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_8 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_6 ON t_mitumori_h_8.company_cd = t_mitumori_d_6.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_8.mitumori_no = t_mitumori_d_6.mitumori_no AND t_mitumori_h_8.reg_dt = t_mitumori_d_6.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_8.company_cd = temp.company_cd) AND (t_mitumori_h_8.Customer_id = temp.Customer_id) AND (t_mitumori_h_8.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 6, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 6, @dt_s)), DATEADD(month, 1, DATEADD(month, 6, @dt_s))))), 0) AS tuki7, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_5.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_7 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_5 ON t_mitumori_h_7.company_cd = t_mitumori_d_5.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_7.mitumori_no = t_mitumori_d_5.mitumori_no AND t_mitumori_h_7.reg_dt = t_mitumori_d_5.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_7.company_cd = temp.company_cd) AND (t_mitumori_h_7.Customer_id = temp.Customer_id) AND (t_mitumori_h_7.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 7, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 7, @dt_s)), DATEADD(month, 1, DATEADD(month, 7, @dt_s))))), 0) AS tuki8, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_4.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_6 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_4 ON t_mitumori_h_6.company_cd = t_mitumori_d_4.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_6.mitumori_no = t_mitumori_d_4.mitumori_no AND t_mitumori_h_6.reg_dt = t_mitumori_d_4.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_6.company_cd = temp.company_cd) AND (t_mitumori_h_6.Customer_id = temp.Customer_id) AND (t_mitumori_h_6.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 8, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 8, @dt_s)), DATEADD(month, 1, DATEADD(month, 8, @dt_s))))), 0) AS tuki9, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_3.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_5 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_3 ON t_mitumori_h_5.company_cd = t_mitumori_d_3.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_5.mitumori_no = t_mitumori_d_3.mitumori_no AND t_mitumori_h_5.reg_dt = t_mitumori_d_3.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_5.company_cd = temp.company_cd) AND (t_mitumori_h_5.Customer_id = temp.Customer_id) AND (t_mitumori_h_5.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 9, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 9, @dt_s)), DATEADD(month, 1, DATEADD(month, 9, @dt_s))))), 0) AS tuki10, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_2.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_4 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_2 ON t_mitumori_h_4.company_cd = t_mitumori_d_2.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_4.mitumori_no = t_mitumori_d_2.mitumori_no AND t_mitumori_h_4.reg_dt = t_mitumori_d_2.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_4.company_cd = temp.company_cd) AND (t_mitumori_h_4.Customer_id = temp.Customer_id) AND (t_mitumori_h_4.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 10, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 10, @dt_s)), DATEADD(month, 1, DATEADD(month, 10, @dt_s))))), 0) AS tuki11, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_mitumori_d_1.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_mitumori_h AS t_mitumori_h_3 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, mitumori_no, reg_dt, SUM(amount) AS amount FROM t_mitumori_d GROUP BY company_cd, mitumori_no, reg_dt) AS t_mitumori_d_1 ON t_mitumori_h_3.company_cd = t_mitumori_d_1.company_cd AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_mitumori_h_3.mitumori_no = t_mitumori_d_1.mitumori_no AND t_mitumori_h_3.reg_dt = t_mitumori_d_1.reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_mitumori_h_3.company_cd = temp.company_cd) AND (t_mitumori_h_3.Customer_id = temp.Customer_id) AND (t_mitumori_h_3.sakusei_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 11, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 11, @dt_s)), DATEADD(month, 1, DATEADD(month, 11, @dt_s))))), 0) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS tuki12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              (SELECT            t_mitumori_h_2.company_cd, t_mitumori_h_2.Customer_id, Customer.Customer_name, m_company.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         FROM              t_mitumori_h AS t_mitumori_h_2 LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 Customer ON t_mitumori_h_2.company_cd = Customer.company_cd AND t_mitumori_h_2.Customer_id = Customer.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 m_company" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         WHERE             (m_company.company_cd = @com) AND (t_mitumori_h_2.company_cd = @com) AND (t_mitumori_h_2.sakusei_dt BETWEEN @dt_s AND @dt_e)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         GROUP BY      t_mitumori_h_2.company_cd, t_mitumori_h_2.Customer_id, Customer.Customer_name, m_company.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         UNION" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         SELECT            t_jutyu_h.company_cd, t_jutyu_h.Customer_id, Customer_3.Customer_name, m_company_1.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         FROM              t_jutyu_h LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 Customer AS Customer_3 ON t_jutyu_h.company_cd = Customer_3.company_cd AND t_jutyu_h.Customer_id = Customer_3.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 m_company AS m_company_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         WHERE             (m_company_1.company_cd = @com) AND (t_jutyu_h.company_cd = @com) AND (t_jutyu_h.jutyu_dt BETWEEN @dt_s AND @dt_e)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         GROUP BY      t_jutyu_h.company_cd, t_jutyu_h.Customer_id, Customer_3.Customer_name, m_company_1.company_name) AS temp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "UNION ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "SELECT            1 AS Expr1, '受注' AS mitu, Customer_id, Customer_name, company_name, CAST(DATEADD(month, 0, @dt_s) AS datetime) AS m1, CAST(DATEADD(month, 1, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m2, CAST(DATEADD(month, 2, @dt_s) AS datetime) AS m3, CAST(DATEADD(month, 3, @dt_s) AS datetime) AS m4, CAST(DATEADD(month, 4, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m5, CAST(DATEADD(month, 5, @dt_s) AS datetime) AS m6, CAST(DATEADD(month, 6, @dt_s) AS datetime) AS m7, CAST(DATEADD(month, 7, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m8, CAST(DATEADD(month, 8, @dt_s) AS datetime) AS m9, CAST(DATEADD(month, 9, @dt_s) AS datetime) AS m10, CAST(DATEADD(month, 10, @dt_s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        AS datetime) AS m11, CAST(DATEADD(month, 11, @dt_s) AS datetime) AS m12, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_13 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d ON t_jutyu_h_13.company_cd = t_jutyu_d.company_cd AND t_jutyu_h_13.jutyu_no = t_jutyu_d.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_13.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_13.company_cd = temp_1.company_cd) AND (t_jutyu_h_13.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_13.jutyu_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 0, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 0, @dt_s)), DATEADD(month, 1, DATEADD(month, 0, @dt_s))))), 0) AS tuki1, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_11.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_12 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_11 ON t_jutyu_h_12.company_cd = t_jutyu_d_11.company_cd AND t_jutyu_h_12.jutyu_no = t_jutyu_d_11.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_12.jutyu_reg_dt = t_jutyu_d_11.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_12.company_cd = temp_1.company_cd) AND (t_jutyu_h_12.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_12.jutyu_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 1, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 1, @dt_s)), DATEADD(month, 1, DATEADD(month, 1, @dt_s))))), 0) AS tuki2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_10.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_11 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_10 ON t_jutyu_h_11.company_cd = t_jutyu_d_10.company_cd AND t_jutyu_h_11.jutyu_no = t_jutyu_d_10.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_11.jutyu_reg_dt = t_jutyu_d_10.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_11.company_cd = temp_1.company_cd) AND (t_jutyu_h_11.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_11.jutyu_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 2, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 2, @dt_s)), DATEADD(month, 1, DATEADD(month, 2, @dt_s))))), 0) AS tuki3, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_9.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_10 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_9 ON t_jutyu_h_10.company_cd = t_jutyu_d_9.company_cd AND t_jutyu_h_10.jutyu_no = t_jutyu_d_9.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_10.jutyu_reg_dt = t_jutyu_d_9.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_10.company_cd = temp_1.company_cd) AND (t_jutyu_h_10.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_10.jutyu_dt BETWEEN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         DATEADD(month, 3, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 3, @dt_s)), DATEADD(month, 1, DATEADD(month, 3, @dt_s))))), 0) AS tuki4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_8.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_9 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_8 ON t_jutyu_h_9.company_cd = t_jutyu_d_8.company_cd AND t_jutyu_h_9.jutyu_no = t_jutyu_d_8.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_9.jutyu_reg_dt = t_jutyu_d_8.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_9.company_cd = temp_1.company_cd) AND (t_jutyu_h_9.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_9.jutyu_dt BETWEEN DATEADD(month, 4," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                          @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 4, @dt_s)), DATEADD(month, 1, DATEADD(month, 4, @dt_s))))), 0) AS tuki5, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_7.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_8 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_7 ON t_jutyu_h_8.company_cd = t_jutyu_d_7.company_cd AND t_jutyu_h_8.jutyu_no = t_jutyu_d_7.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_8.jutyu_reg_dt = t_jutyu_d_7.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_8.company_cd = temp_1.company_cd) AND (t_jutyu_h_8.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_8.jutyu_dt BETWEEN DATEADD(month, 5," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                          @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 5, @dt_s)), DATEADD(month, 1, DATEADD(month, 5, @dt_s))))), 0) AS tuki6, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_6.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_7 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_6 ON t_jutyu_h_7.company_cd = t_jutyu_d_6.company_cd AND t_jutyu_h_7.jutyu_no = t_jutyu_d_6.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_7.jutyu_reg_dt = t_jutyu_d_6.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_7.company_cd = temp_1.company_cd) AND (t_jutyu_h_7.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_7.jutyu_dt BETWEEN DATEADD(month, 6," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                          @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 6, @dt_s)), DATEADD(month, 1, DATEADD(month, 6, @dt_s))))), 0) AS tuki7, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_5.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_6 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_5 ON t_jutyu_h_6.company_cd = t_jutyu_d_5.company_cd AND t_jutyu_h_6.jutyu_no = t_jutyu_d_5.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_6.jutyu_reg_dt = t_jutyu_d_5.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_6.company_cd = temp_1.company_cd) AND (t_jutyu_h_6.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_6.jutyu_dt BETWEEN DATEADD(month, 7," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                          @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 7, @dt_s)), DATEADD(month, 1, DATEADD(month, 7, @dt_s))))), 0) AS tuki8, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_4.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_5 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_4 ON t_jutyu_h_5.company_cd = t_jutyu_d_4.company_cd AND t_jutyu_h_5.jutyu_no = t_jutyu_d_4.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_5.jutyu_reg_dt = t_jutyu_d_4.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_5.company_cd = temp_1.company_cd) AND (t_jutyu_h_5.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_5.jutyu_dt BETWEEN DATEADD(month, 8," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                          @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 8, @dt_s)), DATEADD(month, 1, DATEADD(month, 8, @dt_s))))), 0) AS tuki9, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_3.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_4 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_3 ON t_jutyu_h_4.company_cd = t_jutyu_d_3.company_cd AND t_jutyu_h_4.jutyu_no = t_jutyu_d_3.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_4.jutyu_reg_dt = t_jutyu_d_3.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_4.company_cd = temp_1.company_cd) AND (t_jutyu_h_4.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_4.jutyu_dt BETWEEN DATEADD(month, 9," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                          @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 9, @dt_s)), DATEADD(month, 1, DATEADD(month, 9, @dt_s))))), 0) AS tuki10, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_2.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_3 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_2 ON t_jutyu_h_3.company_cd = t_jutyu_d_2.company_cd AND t_jutyu_h_3.jutyu_no = t_jutyu_d_2.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_3.jutyu_reg_dt = t_jutyu_d_2.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_3.company_cd = temp_1.company_cd) AND (t_jutyu_h_3.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_3.jutyu_dt BETWEEN DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         10, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 10, @dt_s)), DATEADD(month, 1, DATEADD(month, 10, @dt_s))))), 0) AS tuki11, ISNULL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                            ((SELECT            SUM(t_jutyu_d_1.amount + tax) AS kingaku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 FROM              t_jutyu_h AS t_jutyu_h_2 INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         (SELECT company_cd, jutyu_no, jutyu_reg_dt, SUM(amount) AS amount FROM t_jutyu_d GROUP BY company_cd, jutyu_no, jutyu_reg_dt) AS t_jutyu_d_1 ON t_jutyu_h_2.company_cd = t_jutyu_d_1.company_cd AND t_jutyu_h_2.jutyu_no = t_jutyu_d_1.jutyu_no AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         t_jutyu_h_2.jutyu_reg_dt = t_jutyu_d_1.jutyu_reg_dt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                 WHERE             (t_jutyu_h_2.company_cd = temp_1.company_cd) AND (t_jutyu_h_2.Customer_id = temp_1.Customer_id) AND (t_jutyu_h_2.jutyu_dt BETWEEN DATEADD(month, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                         11, @dt_s) AND DATEADD(day, - DAY(DATEADD(month, 11, @dt_s)), DATEADD(month, 1, DATEADD(month, 11, @dt_s))))), 0) AS tuki12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              (SELECT            t_mitumori_h_1.company_cd, t_mitumori_h_1.Customer_id, Customer_2.Customer_name, m_company_3.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         FROM              t_mitumori_h AS t_mitumori_h_1 LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 Customer AS Customer_2 ON t_mitumori_h_1.company_cd = Customer_2.company_cd AND t_mitumori_h_1.Customer_id = Customer_2.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 m_company AS m_company_3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         WHERE             (m_company_3.company_cd = @com) AND (t_mitumori_h_1.company_cd = @com) AND (t_mitumori_h_1.sakusei_dt BETWEEN @dt_s AND @dt_e)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         GROUP BY      t_mitumori_h_1.company_cd, t_mitumori_h_1.Customer_id, Customer_2.Customer_name, m_company_3.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         UNION" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         SELECT            t_jutyu_h_1.company_cd, t_jutyu_h_1.Customer_id, Customer_1.Customer_name, m_company_2.company_name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         FROM              t_jutyu_h AS t_jutyu_h_1 LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 Customer AS Customer_1 ON t_jutyu_h_1.company_cd = Customer_1.company_cd AND t_jutyu_h_1.Customer_id = Customer_1.Customer_id CROSS JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                                                 m_company AS m_company_2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         WHERE             (m_company_2.company_cd = @com) AND (t_jutyu_h_1.company_cd = @com) AND (t_jutyu_h_1.jutyu_dt BETWEEN @dt_s AND @dt_e)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         GROUP BY      t_jutyu_h_1.company_cd, t_jutyu_h_1.Customer_id, Customer_1.Customer_name, m_company_2.company_name) AS temp_1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY       Customer_id, union_no"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_mitumori.TukiJutyuItiranDataTable, ByVal dt_s As Date, ByVal com As String, ByVal dt_e As Global.System.Nullable(Of Date)) As Integer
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
        Public Overloads Overridable Function GetData(ByVal dt_s As Date, ByVal com As String, ByVal dt_e As Global.System.Nullable(Of Date)) As Ds_mitumori.TukiJutyuItiranDataTable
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
            Dim dataTable As Ds_mitumori.TukiJutyuItiranDataTable = New Ds_mitumori.TukiJutyuItiranDataTable()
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
