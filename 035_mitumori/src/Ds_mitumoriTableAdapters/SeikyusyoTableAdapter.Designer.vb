Option Strict Off
Option Explicit On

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
    Public Class SeikyusyoTableAdapter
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
            tableMapping.DataSetTable = "Seikyusyo"
            tableMapping.ColumnMappings.Add("jutyu_no", "jutyu_no")
            tableMapping.ColumnMappings.Add("jutyu_reg_dt", "jutyu_reg_dt")
            tableMapping.ColumnMappings.Add("Customer_name", "Customer_name")
            tableMapping.ColumnMappings.Add("kenmei", "kenmei")
            tableMapping.ColumnMappings.Add("seikyu_dt", "seikyu_dt")
            tableMapping.ColumnMappings.Add("tax", "tax")
            tableMapping.ColumnMappings.Add("biko1", "biko1")
            tableMapping.ColumnMappings.Add("biko2", "biko2")
            tableMapping.ColumnMappings.Add("biko3", "biko3")
            tableMapping.ColumnMappings.Add("koumoku", "koumoku")
            tableMapping.ColumnMappings.Add("syohin_name", "syohin_name")
            tableMapping.ColumnMappings.Add("suryo", "suryo")
            tableMapping.ColumnMappings.Add("tanka", "tanka")
            tableMapping.ColumnMappings.Add("amount", "amount")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("daihyo_name", "daihyo_name")
            tableMapping.ColumnMappings.Add("company_zip", "company_zip")
            tableMapping.ColumnMappings.Add("company_add1", "company_add1")
            tableMapping.ColumnMappings.Add("company_add2", "company_add2")
            tableMapping.ColumnMappings.Add("company_tel", "company_tel")
            tableMapping.ColumnMappings.Add("company_fax", "company_fax")
            tableMapping.ColumnMappings.Add("tax_kbn", "tax_kbn")
            tableMapping.ColumnMappings.Add("tax_rate", "tax_rate")
            tableMapping.ColumnMappings.Add("bank_name", "bank_name")
            tableMapping.ColumnMappings.Add("bank_branch_name", "bank_branch_name")
            tableMapping.ColumnMappings.Add("account_kind", "account_kind")
            tableMapping.ColumnMappings.Add("account_no", "account_no")
            tableMapping.ColumnMappings.Add("account_name", "account_name")
            tableMapping.ColumnMappings.Add("company_cd", "company_cd")
            tableMapping.ColumnMappings.Add("tani", "tani")
            tableMapping.ColumnMappings.Add("Customer_id", "Customer_id")
            tableMapping.ColumnMappings.Add("keisyo", "keisyo")
            tableMapping.ColumnMappings.Add("siharaijouken", "siharaijouken")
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, Customer.Customer_name, t_jutyu_h.kenmei, t_jutyu_h.seikyu_dt, t_jutyu_h.tax, t_jutyu_h.biko1, t_jutyu_h.biko2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_h.biko3, t_jutyu_d.koumoku, t_jutyu_d.syohin_name, t_jutyu_d.suryo, t_jutyu_d.tanka, t_jutyu_d.amount, m_company.company_name, m_company.daihyo_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_zip, m_company.company_add1, m_company.company_add2, m_company.company_tel, m_company.company_fax, t_jutyu_h.tax_kbn, t_jutyu_h.tax_rate, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Nyukin.bank_name, Nyukin.bank_branch_name, Nyukin.account_kind, Nyukin.account_no, Nyukin.account_name, t_jutyu_h.company_cd, t_jutyu_d.tani, Customer.keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_h.siharaijouken"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              t_jutyu_h LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Customer ON t_jutyu_h.company_cd = Customer.company_cd AND t_jutyu_h.Customer_id = Customer.Customer_id LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Nyukin ON t_jutyu_h.company_cd = Nyukin.company_cd AND t_jutyu_h.siharaijouken = Nyukin.nyukin_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_d ON t_jutyu_h.company_cd = t_jutyu_d.company_cd AND t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no AND t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (m_company.company_cd = @com) AND (t_jutyu_h.company_cd = @com) AND (t_jutyu_h.jutyu_no = @denno) AND (t_jutyu_h.jutyu_reg_dt = @reg_dt)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "ORDER BY       t_jutyu_d.sort_no"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@denno", Global.System.Data.SqlDbType.Decimal, 5, Global.System.Data.ParameterDirection.Input, 6, 0, "jutyu_no", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@reg_dt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "jutyu_reg_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT            t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, Customer.Customer_name, '' AS kenmei, t_jutyu_h.seikyu_dt, t_jutyu_h.tax, t_jutyu_h.biko1, t_jutyu_h.biko2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_h.biko3, CONVERT(char, t_jutyu_h.jutyu_dt, 111) AS koumoku, t_jutyu_h.kenmei AS syohin_name, SUM(t_jutyu_d.suryo) AS suryo, NULL AS tanka, SUM(t_jutyu_d.amount) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        AS amount, m_company.company_name, m_company.daihyo_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, m_company.company_tel, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_fax, t_jutyu_h.tax_kbn, t_jutyu_h.tax_rate, Nyukin.bank_name, Nyukin.bank_branch_name, Nyukin.account_kind, Nyukin.account_no, Nyukin.account_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_h.company_cd, '' AS tani, t_jutyu_h.siharaijouken, Customer.keisyo"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              t_jutyu_h LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Customer ON t_jutyu_h.company_cd = Customer.company_cd AND t_jutyu_h.Customer_id = Customer.Customer_id LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Nyukin ON t_jutyu_h.company_cd = Nyukin.company_cd AND t_jutyu_h.siharaijouken = Nyukin.nyukin_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_d ON t_jutyu_h.company_cd = t_jutyu_d.company_cd AND t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no AND t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (m_company.company_cd = @com) AND (t_jutyu_h.company_cd = @com) AND (t_jutyu_h.seikyu_print_flg = '0') AND (t_jutyu_h.seikyu_dt BETWEEN @dt_s AND @dt_e)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "GROUP BY      t_jutyu_h.seikyu_dt, t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, Customer.Customer_name, t_jutyu_h.kenmei, t_jutyu_h.jutyu_dt, t_jutyu_h.tax, t_jutyu_h.biko1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_h.biko2, t_jutyu_h.biko3, m_company.company_name, m_company.daihyo_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_tel, m_company.company_fax, t_jutyu_h.tax_kbn, t_jutyu_h.tax_rate, Nyukin.bank_name, Nyukin.bank_branch_name, Nyukin.account_kind, Nyukin.account_no, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Nyukin.account_name, t_jutyu_h.company_cd, t_jutyu_h.siharaijouken, Customer.keisyo"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "ORDER BY       t_jutyu_h.Customer_id, t_jutyu_h.siharaijouken, t_jutyu_h.tax_kbn, t_jutyu_h.seikyu_dt, t_jutyu_h.jutyu_no"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "seikyu_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "seikyu_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT            t_jutyu_h.jutyu_no, t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "Customer.Customer_name, t_jutyu_h.kenmei, temp_seikyu.seikyu_dt, t_jutyu_h.tax, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "temp_seikyu.biko1, temp_seikyu.biko2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        temp_seikyu.biko3, t_jutyu_d.koumoku, t_jutyu_d.syohin_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"t_jutyu_d.suryo, t_jutyu_d.tanka, t_jutyu_d.amount, m_company.company_name,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"m_company.daihyo_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_zip, m_company.company_add1, m_company.company_add2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"m_company.company_tel, m_company.company_fax, t_jutyu_h.tax_kbn, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"t_jutyu_h.tax_rate, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Nyukin.bank_name, Nyukin.bank_branch_name, Nyukin.account_kind,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&" Nyukin.account_no, Nyukin.account_name, t_jutyu_h.company_cd,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"  t_jutyu_d.tani, Customer.keisyo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_h.siharaijouken, t_jutyu_h.nyukin_amount"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              t_jutyu_h LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Customer ON t_jutyu_h.company_cd = Customer.company_cd AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&" t_jutyu_h.Customer_id = Customer.Customer_id LEFT OUTER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Nyukin ON t_jutyu_h.company_cd = Nyukin.company_cd AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&" t_jutyu_h.siharaijouken = Nyukin.nyukin_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        t_jutyu_d ON t_jutyu_h.company_cd = t_jutyu_d.company_cd AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&" t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&" t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt CROSS JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company, temp_seikyu"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (m_company.company_cd = temp_seikyu.company_cd) AND (t_jutyu_h.company_cd = temp_seikyu.company_cd) And"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "t_jutyu_h.company_cd = temp_seikyu.company_cd and temp_seikyu.seikyu_no = t_jutyu_h.jutyu_no and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "t_jutyu_h.jutyu_reg_dt = temp_seikyu.seikyu_reg_dt and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "temp_seikyu.username = system_user"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "ORDER BY   temp_seikyu.autono,  t_jutyu_h.jutyu_no,t_jutyu_h.jutyu_reg_dt, t_jutyu_h.Customer_id,   t_jutyu_d.sort_no"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_mitumori.SeikyusyoDataTable, ByVal com As String, ByVal denno As Decimal, ByVal reg_dt As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(reg_dt,Date)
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
        Public Overloads Overridable Function GetData(ByVal com As String, ByVal denno As Decimal, ByVal reg_dt As Date) As Ds_mitumori.SeikyusyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(reg_dt,Date)
            Dim dataTable As Ds_mitumori.SeikyusyoDataTable = New Ds_mitumori.SeikyusyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As Ds_mitumori.SeikyusyoDataTable, ByVal com As String, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As Integer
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
        Public Overloads Overridable Function GetDataBy(ByVal com As String, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As Ds_mitumori.SeikyusyoDataTable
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
            Dim dataTable As Ds_mitumori.SeikyusyoDataTable = New Ds_mitumori.SeikyusyoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillRyosyusyo(ByVal dataTable As Ds_mitumori.SeikyusyoDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
        Public Overloads Overridable Function GetDataRyosyusyo() As Ds_mitumori.SeikyusyoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Dim dataTable As Ds_mitumori.SeikyusyoDataTable = New Ds_mitumori.SeikyusyoDataTable()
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
