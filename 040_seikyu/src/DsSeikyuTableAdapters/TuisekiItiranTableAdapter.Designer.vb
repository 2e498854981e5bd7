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
    Public Class TuisekiItiranTableAdapter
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
            tableMapping.DataSetTable = "TuisekiItiran"
            tableMapping.ColumnMappings.Add("Kanri_no", "Kanri_no")
            tableMapping.ColumnMappings.Add("Denno", "Denno")
            tableMapping.ColumnMappings.Add("Den_toiawase", "Den_toiawase")
            tableMapping.ColumnMappings.Add("kakunin_dt", "kakunin_dt")
            tableMapping.ColumnMappings.Add("haitatu_status", "haitatu_status")
            tableMapping.ColumnMappings.Add("den_toroku_dt", "den_toroku_dt")
            tableMapping.ColumnMappings.Add("print_dt", "print_dt")
            tableMapping.ColumnMappings.Add("row_no", "row_no")
            tableMapping.ColumnMappings.Add("jikko_dt", "jikko_dt")
            tableMapping.ColumnMappings.Add("irai_name", "irai_name")
            tableMapping.ColumnMappings.Add("irai_tel", "irai_tel")
            tableMapping.ColumnMappings.Add("dentype", "dentype")
            tableMapping.ColumnMappings.Add("gyosya_cd", "gyosya_cd")
            tableMapping.ColumnMappings.Add("todoke_name", "todoke_name")
            tableMapping.ColumnMappings.Add("todoke_tel", "todoke_tel")
            tableMapping.ColumnMappings.Add("syohin_name1", "syohin_name1")
            tableMapping.ColumnMappings.Add("denname", "denname")
            tableMapping.ColumnMappings.Add("haitatsu_kibo_dt", "haitatsu_kibo_dt")
            tableMapping.ColumnMappings.Add("hasou_dt", "hasou_dt")
            tableMapping.ColumnMappings.Add("syohin_name2", "syohin_name2")
            tableMapping.ColumnMappings.Add("syohin_name3", "syohin_name3")
            tableMapping.ColumnMappings.Add("sort_no", "sort_no")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("irai_keisyo", "irai_keisyo")
            tableMapping.ColumnMappings.Add("todoke_keisyo", "todoke_keisyo")
            tableMapping.ColumnMappings.Add("customer_zip", "customer_zip")
            tableMapping.ColumnMappings.Add("customer_add1", "customer_add1")
            tableMapping.ColumnMappings.Add("customer_add2", "customer_add2")
            tableMapping.ColumnMappings.Add("customer_add3", "customer_add3")
            tableMapping.ColumnMappings.Add("customer_name2", "customer_name2")
            tableMapping.ColumnMappings.Add("irai_lenB", "irai_lenB")
            tableMapping.ColumnMappings.Add("todoke_lenB", "todoke_lenB")
            tableMapping.ColumnMappings.Add("syohin_lenB", "syohin_lenB")
            tableMapping.ColumnMappings.Add("syohin_su1", "syohin_su1")
            tableMapping.ColumnMappings.Add("syohin_su2", "syohin_su2")
            tableMapping.ColumnMappings.Add("syohin_su3", "syohin_su3")
            tableMapping.ColumnMappings.Add("seikyu_cd", "seikyu_cd")
            tableMapping.ColumnMappings.Add("seikyu_no", "seikyu_no")
            tableMapping.ColumnMappings.Add("seikyu_o_dt", "seikyu_o_dt")
            tableMapping.ColumnMappings.Add("yotei_dt", "yotei_dt")
            tableMapping.ColumnMappings.Add("irai_id", "irai_id")
            tableMapping.ColumnMappings.Add("todoke_id", "todoke_id")
            tableMapping.ColumnMappings.Add("seikyu_sort", "seikyu_sort")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.seikyu.My.MySettings.Default.TAKUHAIConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT temp_seikyu.seikyu_no, buy.seikyu_cd,  Print_status.Kanri_no, Print_statu"& _ 
                "s.Denno, Print_status.Den_toiawase,print_status.kakunin_dt, buy.customer_id irai"& _ 
                "_id, buy_detail.customer_id todoke_id, buy_detail.seikyu_sort,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "print_status.haitatu_status, buy_detail.seikyu_o_dt, buy_detail.yotei_dt,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Print_status.den_toroku_dt, Print_status.print_dt, Print_status.row_no, Print_stat"& _ 
                "us.jikko_dt, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Buy.Customer_name as irai_name, Buy.Customer_tel a"& _ 
                "s irai_tel, dentype.dentype, dentype.gyosya_cd, buy.keisyo as irai_keisyo, buy_de"& _ 
                "tail.keisyo as todoke_keisyo,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Buy_detail.Customer_name as todoke_name, Buy_detail.Customer_tel as todoke_tel, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Buy_detail.syohin_name1, DenType.denname, Buy_detail.haitatsu_kibo_dt, Buy_detail.hasou_dt, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "       cast(  buy_detail.syohin_su1 as numeric(10,0) ) as syohin_su1,"& _ 
                " buy_detail.syohin_name2, cast( buy_detail.syohin_su2 as numeric(10,0) ) as syoh"& _ 
                "in_su2 , buy_detail.syohin_name3, cast( buy_detail.syohin_su3 as numeric(10,0) )"& _ 
                "  as syohin_su3 , buy_detail.customer_zip,buy_detail.customer_add1,buy_detail.cust"& _ 
                "omer_add2, buy_detail.customer_add3, buy_detail.customer_name2,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Buy_detail.sort_no, m_company.company_name"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&",cast(0 as numeric(10"& _ 
                ",0)) irai_lenB, cast(0 as numeric(10,0))  todoke_lenB,cast(0 as numeric(10,0))  s"& _ 
                "yohin_lenB"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " FROM m_company,  Print_status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Buy_detail left outer join DenType on Buy_detail.company_cd = DenType.company_cd a"& _ 
                "nd "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        Buy_detail.dentype = DenType.dentype,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"buy inner join"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND Buy.se"& _ 
                "ikyu_no = temp_seikyu.seikyu_no AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&" Buy.seikyu_reg_dt = temp_seikyu.s"& _ 
                "eikyu_reg_dt AND Buy.seikyu_cd = temp_seikyu.seikyu_cd AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Buy.company_cd = temp_seikyu.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        WHERE ( Buy_detail.Denno = Buy.Denno ) and "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Buy_detail.company_cd = Buy.company_cd ) and "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Print_status.Denno = Buy_detail.Denno ) and "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Print_status.den_toroku_dt = Buy_detail.den_toroku_dt ) and "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Print_status.row_no = Buy_detail.row_no ) and  "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Print_status.company_cd = Buy_detail.company_cd ) and  "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( Buy.company_cd = m_company.company_cd )"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"Order By "& _ 
                "temp_seikyu.seikyu_no, buy.seikyu_cd, hasou_dt, buy.customer_id, buy_detail.custo"& _ 
                "mer_id, Buy_detail.Denno, Buy_detail.sort_no"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DsSeikyu.TuisekiItiranDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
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
        Public Overloads Overridable Function GetData() As DsSeikyu.TuisekiItiranDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DsSeikyu.TuisekiItiranDataTable = New DsSeikyu.TuisekiItiranDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        '''<summary>
        '''Get or set the timeout of all SqlCommand in the CommadnCollection.
        '''</summary>
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set
                For i As Integer = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        Me.CommandCollection(i).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
    End Class
    
End Namespace
