Option Strict Off
Option Explicit On

Namespace daListTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class yoteisyukeiTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "yoteisyukei"
            tableMapping.ColumnMappings.Add("compcd", "compcd")
            tableMapping.ColumnMappings.Add("cd1", "cd1")
            tableMapping.ColumnMappings.Add("item1", "item1")
            tableMapping.ColumnMappings.Add("suryo_z", "suryo_z")
            tableMapping.ColumnMappings.Add("dt_name", "dt_name")
            tableMapping.ColumnMappings.Add("dt_s", "dt_s")
            tableMapping.ColumnMappings.Add("dt_e", "dt_e")
            tableMapping.ColumnMappings.Add("item_name1", "item_name1")
            tableMapping.ColumnMappings.Add("compname", "compname")
            tableMapping.ColumnMappings.Add("yoteisuryo", "yoteisuryo")
            tableMapping.ColumnMappings.Add("unionno", "unionno")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = My.MySettings.Default.ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT unionno, cast( '' as nvarchar(10) ) as compcd, '' cd1, item1,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "sum(yoteisuryo) as yoteisuryo , sum(suryo_z) as suryo_z ,dt_name, dt_s,  dt_e,  item_name1, compname"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "From("&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT 1 Unionno,   m_syohin.company_cd as compcd , m_syohin.syohin_cd AS cd1, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "m_syohin.syohin_name AS item1,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                " ISNULL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 FROM              v_syohin_detail INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                New String(Global.Microsoft.VisualBasic.ChrW(9), 14)&"  v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                New String(Global.Microsoft.VisualBasic.ChrW(9), 14)&"   v_syohin_detail.company_cd = B.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 WHERE       (v_syohin_detail.yotei_dt BETWEEN @dt_s AND @dt_e) AND"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                New String(Global.Microsoft.VisualBasic.ChrW(9), 8)&"  (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                New String(Global.Microsoft.VisualBasic.ChrW(9), 8)&"   (v_syohin_detail.company_cd = m_syohin.company_cd)  ), 0) AS yoteisuryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        ISNULL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                                         v_syohin_detail_3.company_cd = B.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 WHERE        (v_syohin_detail_3.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) and (v_syohin_detail_3.company_cd = m_syohin.company_cd) ), 0) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        AS suryo_z, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, '商品名' AS item_name1,cast( '宅配管理者合計' as nvarchar(30) ) as compname"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              m_syohin Left Outer Join m_company On "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "m_syohin.company_cd = m_company.company_cd "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE    exists                             (SELECT         v_syohin_detail_1.company_cd,     syohin_id1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                               FROM              v_syohin_detail AS v_syohin_detail_1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                               WHERE   m_syohin.syohin_cd =  v_syohin_detail_1.syohin_id1 and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "m_syohin.company_cd = v_syohin_detail_1.company_cd and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "      (   (hasou_dt BETWEEN @dt_s AND @dt_e) or (yotei_dt BETWEEN @dt_s AND @dt_e) )"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                               GROUP BY     v_syohin_detail_1.company_cd,   syohin_id1)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "GROUP BY  m_syohin.company_cd, m_syohin.syohin_cd, m_syohin.syohin_name )as v"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "Group BY  item1,dt_name, dt_s,  dt_e,  item_name1, compname, unionno"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT 2,    m_syohin.company_cd, m_syohin.syohin_cd AS cd1, m_syohin.syohin_name AS item1, ISNULL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                            ((SELECT            SUM(v_syohin_detail.Syohin_su1) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 FROM              v_syohin_detail INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                                         Buy AS B ON v_syohin_detail.Denno = B.Denno AND v_syohin_detail.den_toroku_dt = B.den_toroku_dt AND v_syohin_detail.company_cd = B.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 WHERE       (v_syohin_detail.yotei_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail.syohin_id1 = m_syohin.syohin_cd) and (v_syohin_detail.company_cd = m_syohin.company_cd) ), 0) AS suryo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        ISNULL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                            ((SELECT            SUM(v_syohin_detail_3.Syohin_su1) AS Expr1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 FROM              v_syohin_detail AS v_syohin_detail_3 INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                                         Buy AS B ON v_syohin_detail_3.Denno = B.Denno AND v_syohin_detail_3.den_toroku_dt = B.den_toroku_dt AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                                         v_syohin_detail_3.company_cd = B.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                                 WHERE        (v_syohin_detail_3.hasou_dt BETWEEN @dt_s AND @dt_e) AND (v_syohin_detail_3.syohin_id1 = m_syohin.syohin_cd) and (v_syohin_detail_3.company_cd = m_syohin.company_cd)  ), 0) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        AS hassou_suryo, '発送日' AS dt_name, @dt_s AS dt_s, @dt_e AS dt_e, '商品名' AS item_name1, m_company.company_name"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              m_syohin Left Outer Join m_company On "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "m_syohin.company_cd = m_company.company_cd "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE  Exists    (SELECT            syohin_id1, v_syohin_detail_1.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                               FROM              v_syohin_detail AS v_syohin_detail_1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                               WHERE   m_syohin.syohin_cd =  v_syohin_detail_1.syohin_id1 and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "m_syohin.company_cd = v_syohin_detail_1.company_cd and"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "        ( (hasou_dt BETWEEN @dt_s AND @dt_e) or (yotei_dt BETWEEN @dt_s AND @dt_e) )"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                               GROUP BY      v_syohin_detail_1.company_cd,  syohin_id1)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "GROUP BY  m_syohin.company_cd,    m_syohin.syohin_cd, m_syohin.syohin_name, m_company.company_name"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "ORDER BY  1,2,3"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.VarChar, 1024, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As daList.yoteisyukeiDataTable, ByVal dt_s As String, ByVal dt_e As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal dt_s As String, ByVal dt_e As String) As daList.yoteisyukeiDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            Dim dataTable As daList.yoteisyukeiDataTable = New daList.yoteisyukeiDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class mihasouListTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "mihasouList"
            tableMapping.ColumnMappings.Add("Denno", "Denno")
            tableMapping.ColumnMappings.Add("den_toroku_dt", "den_toroku_dt")
            tableMapping.ColumnMappings.Add("irai_name", "irai_name")
            tableMapping.ColumnMappings.Add("todoke_name", "todoke_name")
            tableMapping.ColumnMappings.Add("sort_no", "sort_no")
            tableMapping.ColumnMappings.Add("hasou_dt", "hasou_dt")
            tableMapping.ColumnMappings.Add("yotei_dt", "yotei_dt")
            tableMapping.ColumnMappings.Add("Den_toiawase", "Den_toiawase")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            tableMapping.ColumnMappings.Add("company_cd", "company_cd")
            tableMapping.ColumnMappings.Add("dt_s", "dt_s")
            tableMapping.ColumnMappings.Add("dt_e", "dt_e")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = My.MySettings.Default.ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name AS irai_name, Buy_detail.Customer_name AS todoke_name, Buy_detail.sort_no, Buy_detail.hasou_dt, Buy_detail.yotei_dt, Print_status.Den_toiawase, m_company.company_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_cd, @dt_s AS dt_s, @dt_e AS dt_e"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              Buy INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Buy_detail ON Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt AND Buy.company_cd = Buy_detail.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Print_status ON Buy_detail.Denno = Print_status.Denno AND Buy_detail.den_toroku_dt = Print_status.den_toroku_dt AND Buy_detail.row_no = Print_status.row_no AND Buy_detail.company_cd = Print_status.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company ON Buy.company_cd = m_company.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (Buy_detail.hasou_dt IS NULL) AND (Buy_detail.yotei_dt BETWEEN @dt_s AND @dt_e)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "Order By m_company.company_cd , Buy.Denno, Buy.den_toroku_dt, Buy_detail.sort_no"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "yotei_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "yotei_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT   '発送日違い' as riyu,         Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name AS irai_name, Buy_detail.Customer_name AS todoke_name, Buy_detail.sort_no, Buy_detail.hasou_dt, Buy_detail.yotei_dt, Print_status.Den_toiawase, m_company.company_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_cd, @dt_s AS dt_s, @dt_e AS dt_e"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              Buy INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Buy_detail ON Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt AND Buy.company_cd = Buy_detail.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Print_status ON Buy_detail.Denno = Print_status.Denno AND Buy_detail.den_toroku_dt = Print_status.den_toroku_dt AND Buy_detail.row_no = Print_status.row_no AND Buy_detail.company_cd = Print_status.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company ON Buy.company_cd = m_company.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (Buy_detail.hasou_dt not BETWEEN @dt_s AND @dt_e ) AND (Buy_detail.yotei_dt BETWEEN @dt_s AND @dt_e)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT   '予定日違い' as riyu,         Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name AS irai_name, Buy_detail.Customer_name AS todoke_name, Buy_detail.sort_no, Buy_detail.hasou_dt, Buy_detail.yotei_dt, Print_status.Den_toiawase, m_company.company_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_cd, @dt_s AS dt_s, @dt_e AS dt_e"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              Buy INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Buy_detail ON Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt AND Buy.company_cd = Buy_detail.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Print_status ON Buy_detail.Denno = Print_status.Denno AND Buy_detail.den_toroku_dt = Print_status.den_toroku_dt AND Buy_detail.row_no = Print_status.row_no AND Buy_detail.company_cd = Print_status.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company ON Buy.company_cd = m_company.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e ) AND (Buy_detail.yotei_dt not BETWEEN @dt_s AND @dt_e)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "UNION ALL"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT   '予定日未設定' as riyu,         Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name AS irai_name, Buy_detail.Customer_name AS todoke_name, Buy_detail.sort_no, Buy_detail.hasou_dt, Buy_detail.yotei_dt, Print_status.Den_toiawase, m_company.company_name, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company.company_cd, @dt_s AS dt_s, @dt_e AS dt_e"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "FROM              Buy INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Buy_detail ON Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt AND Buy.company_cd = Buy_detail.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        Print_status ON Buy_detail.Denno = Print_status.Denno AND Buy_detail.den_toroku_dt = Print_status.den_toroku_dt AND Buy_detail.row_no = Print_status.row_no AND Buy_detail.company_cd = Print_status.company_cd INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                        m_company ON Buy.company_cd = m_company.company_cd"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE             (Buy_detail.hasou_dt BETWEEN @dt_s AND @dt_e ) AND (Buy_detail.yotei_dt is null)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "Order By m_company.company_cd , riyu, Buy.Denno, Buy.den_toroku_dt, Buy_detail.sort_no"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_s", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hasou_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt_e", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hasou_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As daList.mihasouListDataTable, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As daList.mihasouListDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As daList.mihasouListDataTable = New daList.mihasouListDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As daList.mihasouListDataTable, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy(ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date)) As daList.mihasouListDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As daList.mihasouListDataTable = New daList.mihasouListDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
End Namespace
