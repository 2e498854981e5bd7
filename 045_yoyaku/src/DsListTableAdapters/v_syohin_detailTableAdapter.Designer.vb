Namespace DsListTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class v_syohin_detailTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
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
            tableMapping.DataSetTable = "v_syohin_detail"
            tableMapping.ColumnMappings.Add("sortno", "sortno")
            tableMapping.ColumnMappings.Add("company_cd", "company_cd")
            tableMapping.ColumnMappings.Add("syohin_id", "syohin_id")
            tableMapping.ColumnMappings.Add("miwari_su", "miwari_su")
            tableMapping.ColumnMappings.Add("total_su", "total_su")
            tableMapping.ColumnMappings.Add("su1", "su1")
            tableMapping.ColumnMappings.Add("su2", "su2")
            tableMapping.ColumnMappings.Add("su3", "su3")
            tableMapping.ColumnMappings.Add("su4", "su4")
            tableMapping.ColumnMappings.Add("su5", "su5")
            tableMapping.ColumnMappings.Add("su6", "su6")
            tableMapping.ColumnMappings.Add("su7", "su7")
            tableMapping.ColumnMappings.Add("su8", "su8")
            tableMapping.ColumnMappings.Add("su9", "su9")
            tableMapping.ColumnMappings.Add("su10", "su10")
            tableMapping.ColumnMappings.Add("su11", "su11")
            tableMapping.ColumnMappings.Add("su12", "su12")
            tableMapping.ColumnMappings.Add("su13", "su13")
            tableMapping.ColumnMappings.Add("su14", "su14")
            tableMapping.ColumnMappings.Add("su15", "su15")
            tableMapping.ColumnMappings.Add("su16", "su16")
            tableMapping.ColumnMappings.Add("su17", "su17")
            tableMapping.ColumnMappings.Add("su18", "su18")
            tableMapping.ColumnMappings.Add("su19", "su19")
            tableMapping.ColumnMappings.Add("su20", "su20")
            tableMapping.ColumnMappings.Add("su21", "su21")
            tableMapping.ColumnMappings.Add("su22", "su22")
            tableMapping.ColumnMappings.Add("su23", "su23")
            tableMapping.ColumnMappings.Add("su24", "su24")
            tableMapping.ColumnMappings.Add("su25", "su25")
            tableMapping.ColumnMappings.Add("su26", "su26")
            tableMapping.ColumnMappings.Add("su27", "su27")
            tableMapping.ColumnMappings.Add("su28", "su28")
            tableMapping.ColumnMappings.Add("su29", "su29")
            tableMapping.ColumnMappings.Add("su30", "su30")
            tableMapping.ColumnMappings.Add("su31", "su31")
            tableMapping.ColumnMappings.Add("su32", "su32")
            tableMapping.ColumnMappings.Add("su33", "su33")
            tableMapping.ColumnMappings.Add("su34", "su34")
            tableMapping.ColumnMappings.Add("su35", "su35")
            tableMapping.ColumnMappings.Add("su36", "su36")
            tableMapping.ColumnMappings.Add("su37", "su37")
            tableMapping.ColumnMappings.Add("su38", "su38")
            tableMapping.ColumnMappings.Add("su39", "su39")
            tableMapping.ColumnMappings.Add("su40", "su40")
            tableMapping.ColumnMappings.Add("su41", "su41")
            tableMapping.ColumnMappings.Add("su42", "su42")
            tableMapping.ColumnMappings.Add("syohin_name", "syohin_name")
            tableMapping.ColumnMappings.Add("searchcd", "searchcd")
            tableMapping.ColumnMappings.Add("d1", "d1")
            tableMapping.ColumnMappings.Add("d2", "d2")
            tableMapping.ColumnMappings.Add("d3", "d3")
            tableMapping.ColumnMappings.Add("d4", "d4")
            tableMapping.ColumnMappings.Add("d5", "d5")
            tableMapping.ColumnMappings.Add("d6", "d6")
            tableMapping.ColumnMappings.Add("d7", "d7")
            tableMapping.ColumnMappings.Add("d8", "d8")
            tableMapping.ColumnMappings.Add("d9", "d9")
            tableMapping.ColumnMappings.Add("d10", "d10")
            tableMapping.ColumnMappings.Add("d11", "d11")
            tableMapping.ColumnMappings.Add("d12", "d12")
            tableMapping.ColumnMappings.Add("d13", "d13")
            tableMapping.ColumnMappings.Add("d14", "d14")
            tableMapping.ColumnMappings.Add("d15", "d15")
            tableMapping.ColumnMappings.Add("d16", "d16")
            tableMapping.ColumnMappings.Add("d17", "d17")
            tableMapping.ColumnMappings.Add("d18", "d18")
            tableMapping.ColumnMappings.Add("d19", "d19")
            tableMapping.ColumnMappings.Add("d20", "d20")
            tableMapping.ColumnMappings.Add("d21", "d21")
            tableMapping.ColumnMappings.Add("d22", "d22")
            tableMapping.ColumnMappings.Add("d23", "d23")
            tableMapping.ColumnMappings.Add("d24", "d24")
            tableMapping.ColumnMappings.Add("d25", "d25")
            tableMapping.ColumnMappings.Add("d26", "d26")
            tableMapping.ColumnMappings.Add("d27", "d27")
            tableMapping.ColumnMappings.Add("d28", "d28")
            tableMapping.ColumnMappings.Add("d29", "d29")
            tableMapping.ColumnMappings.Add("d30", "d30")
            tableMapping.ColumnMappings.Add("d31", "d31")
            tableMapping.ColumnMappings.Add("d32", "d32")
            tableMapping.ColumnMappings.Add("d33", "d33")
            tableMapping.ColumnMappings.Add("d34", "d34")
            tableMapping.ColumnMappings.Add("d35", "d35")
            tableMapping.ColumnMappings.Add("d36", "d36")
            tableMapping.ColumnMappings.Add("d37", "d37")
            tableMapping.ColumnMappings.Add("d38", "d38")
            tableMapping.ColumnMappings.Add("d39", "d39")
            tableMapping.ColumnMappings.Add("d40", "d40")
            tableMapping.ColumnMappings.Add("d41", "d41")
            tableMapping.ColumnMappings.Add("d42", "d42")
            tableMapping.ColumnMappings.Add("company_name", "company_name")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAI2008ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT 1 sortno, t.company_cd, " & vbCrLf & _
                "''as syohin_id, " & vbCrLf & _
                "'総数量合計' syohin_name, '' searchcd, dateadd(day,0,@dt) d1, " & vbCrLf & _
                "dateadd(day,1,@dt) d2, dateadd(day,2,@dt) d3, dateadd(day,3,@dt) d4, dateadd(day,4,@dt) d5, " & vbCrLf & _
                "dateadd(day,5,@dt) d6, dateadd(day,6,@dt) d7, dateadd(day,7,@dt) d8, dateadd(day,8,@dt) d9, " & vbCrLf & _
                "dateadd(day,9,@dt) d10, dateadd(day,10,@dt) d11, dateadd(day,11,@dt) d12, dateadd(day,12,@dt) d13, " & vbCrLf & _
                "dateadd(day,13,@dt) d14, dateadd(day,14,@dt) d15, dateadd(day,15,@dt) d16, dateadd(day,16,@dt) d17, " & vbCrLf & _
                "dateadd(day,17,@dt) d18, dateadd(day,18,@dt) d19, dateadd(day,19,@dt) d20, dateadd(day,20,@dt) d21, " & vbCrLf & _
                "dateadd(day,21,@dt) d22, dateadd(day,22,@dt) d23, dateadd(day,23,@dt) d24, dateadd(day,24,@dt) d25, " & vbCrLf & _
                "dateadd(day,25,@dt) d26, dateadd(day,26,@dt) d27, dateadd(day,27,@dt) d28, dateadd(day,28,@dt) d29, " & vbCrLf & _
                "dateadd(day,29,@dt) d30, dateadd(day,30,@dt) d31, dateadd(day,31,@dt) d32, dateadd(day,32,@dt) d33, " & vbCrLf & _
                "dateadd(day,33,@dt) d34, dateadd(day,34,@dt) d35, dateadd(day,35,@dt) d36, dateadd(day,36,@dt) d37, " & vbCrLf & _
                "dateadd(day,37,@dt) d38, dateadd(day,38,@dt) d39, dateadd(day,39,@dt) d40, dateadd(day,40,@dt) d41, " & vbCrLf & _
                "dateadd(day,41,@dt) d42," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt Is Null and v.hasou_dt is null ),0) as miwari_su, " & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt between @cdt and dateadd(day,-1,dateadd(month,1,@cdt))  and v.hasou_dt is null ),0) as total_su, " & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,0,@dt) and v.hasou_dt is null ), 0) as su1," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,1,@dt) and v.hasou_dt is null ), 0) as su2," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,2,@dt) and v.hasou_dt is null ), 0) as su3," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,3,@dt) and v.hasou_dt is null ), 0) as su4," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,4,@dt) and v.hasou_dt is null ), 0) as su5," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,5,@dt) and v.hasou_dt is null ), 0) as su6," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,6,@dt) and v.hasou_dt is null ), 0) as su7," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,7,@dt) and v.hasou_dt is null ), 0) as su8," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,8,@dt) and v.hasou_dt is null ), 0) as su9," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,9,@dt) and v.hasou_dt is null ), 0) as su10," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,10,@dt) and v.hasou_dt is null ), 0) as su11," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,11,@dt) and v.hasou_dt is null ), 0) as su12," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,12,@dt) and v.hasou_dt is null ), 0) as su13," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,13,@dt) and v.hasou_dt is null ), 0) as su14," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,14,@dt) and v.hasou_dt is null ), 0) as su15," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,15,@dt) and v.hasou_dt is null ), 0) as su16," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,16,@dt) and v.hasou_dt is null ), 0) as su17," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,17,@dt) and v.hasou_dt is null ), 0) as su18," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,18,@dt) and v.hasou_dt is null ), 0) as su19," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,19,@dt) and v.hasou_dt is null ), 0) as su20," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,20,@dt) and v.hasou_dt is null ), 0) as su21," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,21,@dt) and v.hasou_dt is null ), 0) as su22," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,22,@dt) and v.hasou_dt is null ), 0) as su23," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,23,@dt) and v.hasou_dt is null ), 0) as su24," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,24,@dt) and v.hasou_dt is null ), 0) as su25," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,25,@dt) and v.hasou_dt is null ), 0) as su26," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,26,@dt) and v.hasou_dt is null ), 0) as su27," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,27,@dt) and v.hasou_dt is null ), 0) as su28," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,28,@dt) and v.hasou_dt is null ), 0) as su29," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,29,@dt) and v.hasou_dt is null ), 0) as su30," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,30,@dt) and v.hasou_dt is null ), 0) as su31," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,31,@dt) and v.hasou_dt is null ), 0) as su32," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,32,@dt) and v.hasou_dt is null ), 0) as su33," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,33,@dt) and v.hasou_dt is null ), 0) as su34," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,34,@dt) and v.hasou_dt is null ), 0) as su35," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,35,@dt) and v.hasou_dt is null ), 0) as su36," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,36,@dt) and v.hasou_dt is null ), 0) as su37," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,37,@dt) and v.hasou_dt is null ), 0) as su38," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,38,@dt) and v.hasou_dt is null ), 0) as su39," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,39,@dt) and v.hasou_dt is null ), 0) as su40," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,40,@dt) and v.hasou_dt is null ), 0) as su41," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,41,@dt) and v.hasou_dt is null ), 0) as su42," & vbCrLf & _
                "m_company.company_name" & vbCrLf & _
                "From v_syohin_detail t left outer join m_company on t.company_cd = m_company.company_cd" & vbCrLf & _
                "WHERE ( t.company_cd = @com   and  t.hasou_dt is null and t.yotei_dt is null )  or" & vbCrLf & _
                "( t.company_cd = @com   and t.hasou_dt is null and t.yotei_dt between @dt and dateadd(day,41,@dt) )" & vbCrLf & _
                "Group By t.company_cd,  m_company.company_name" & vbCrLf & _
                "UNION ALL" & vbCrLf & _
                " SELECT 2, t.company_cd, " & vbCrLf & _
                "t.syohin_id1 as syohin_id, " & vbCrLf & _
                "t.syohin_name, serchcd,  dateadd(day,0,@dt) d1, " & vbCrLf & _
                "dateadd(day,1,@dt) d2, dateadd(day,2,@dt) d3, dateadd(day,3,@dt) d4, dateadd(day,4,@dt) d5, " & vbCrLf & _
                "dateadd(day,5,@dt) d6, dateadd(day,6,@dt) d7, dateadd(day,7,@dt) d8, dateadd(day,8,@dt) d9, " & vbCrLf & _
                "dateadd(day,9,@dt) d10, dateadd(day,10,@dt) d11, dateadd(day,11,@dt) d12, dateadd(day,12,@dt) d13, " & vbCrLf & _
                "dateadd(day,13,@dt) d14, dateadd(day,14,@dt) d15, dateadd(day,15,@dt) d16, dateadd(day,16,@dt) d17, " & vbCrLf & _
                "dateadd(day,17,@dt) d18, dateadd(day,18,@dt) d19, dateadd(day,19,@dt) d20, dateadd(day,20,@dt) d21, " & vbCrLf & _
                "dateadd(day,21,@dt) d22, dateadd(day,22,@dt) d23, dateadd(day,23,@dt) d24, dateadd(day,24,@dt) d25, " & vbCrLf & _
                "dateadd(day,25,@dt) d26, dateadd(day,26,@dt) d27, dateadd(day,27,@dt) d28, dateadd(day,28,@dt) d29, " & vbCrLf & _
                "dateadd(day,29,@dt) d30, dateadd(day,30,@dt) d31, dateadd(day,31,@dt) d32, dateadd(day,32,@dt) d33, " & vbCrLf & _
                "dateadd(day,33,@dt) d34, dateadd(day,34,@dt) d35, dateadd(day,35,@dt) d36, dateadd(day,36,@dt) d37, " & vbCrLf & _
                "dateadd(day,37,@dt) d38, dateadd(day,38,@dt) d39, dateadd(day,39,@dt) d40, dateadd(day,40,@dt) d41, " & vbCrLf & _
                "dateadd(day,41,@dt) d42," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt Is Null and v.hasou_dt is null ),0) as miwari_su, " & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt between @cdt and dateadd(day,-1,dateadd(month,1,@cdt))  and v.hasou_dt is null ),0) as total_su, " & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,0,@dt) and v.hasou_dt is null ), 0) as su1," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,1,@dt) and v.hasou_dt is null ), 0) as su2," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,2,@dt) and v.hasou_dt is null ), 0) as su3," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,3,@dt) and v.hasou_dt is null ), 0) as su4," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,4,@dt) and v.hasou_dt is null ), 0) as su5," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,5,@dt) and v.hasou_dt is null ), 0) as su6," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,6,@dt) and v.hasou_dt is null ), 0) as su7," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,7,@dt) and v.hasou_dt is null ), 0) as su8," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,8,@dt) and v.hasou_dt is null ), 0) as su9," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,9,@dt) and v.hasou_dt is null ), 0) as su10," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,10,@dt) and v.hasou_dt is null ), 0) as su11," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,11,@dt) and v.hasou_dt is null ), 0) as su12," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,12,@dt) and v.hasou_dt is null ), 0) as su13," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,13,@dt) and v.hasou_dt is null ), 0) as su14," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,14,@dt) and v.hasou_dt is null ), 0) as su15," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,15,@dt) and v.hasou_dt is null ), 0) as su16," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,16,@dt) and v.hasou_dt is null ), 0) as su17," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,17,@dt) and v.hasou_dt is null ), 0) as su18," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,18,@dt) and v.hasou_dt is null ), 0) as su19," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,19,@dt) and v.hasou_dt is null ), 0) as su20," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,20,@dt) and v.hasou_dt is null ), 0) as su21," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,21,@dt) and v.hasou_dt is null ), 0) as su22," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,22,@dt) and v.hasou_dt is null ), 0) as su23," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,23,@dt) and v.hasou_dt is null ), 0) as su24," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,24,@dt) and v.hasou_dt is null ), 0) as su25," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,25,@dt) and v.hasou_dt is null ), 0) as su26," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,26,@dt) and v.hasou_dt is null ), 0) as su27," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,27,@dt) and v.hasou_dt is null ), 0) as su28," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,28,@dt) and v.hasou_dt is null ), 0) as su29," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,29,@dt) and v.hasou_dt is null ), 0) as su30," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,30,@dt) and v.hasou_dt is null ), 0) as su31," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,31,@dt) and v.hasou_dt is null ), 0) as su32," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,32,@dt) and v.hasou_dt is null ), 0) as su33," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,33,@dt) and v.hasou_dt is null ), 0) as su34," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,34,@dt) and v.hasou_dt is null ), 0) as su35," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,35,@dt) and v.hasou_dt is null ), 0) as su36," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,36,@dt) and v.hasou_dt is null ), 0) as su37," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,37,@dt) and v.hasou_dt is null ), 0) as su38," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,38,@dt) and v.hasou_dt is null ), 0) as su39," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,39,@dt) and v.hasou_dt is null ), 0) as su40," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,40,@dt) and v.hasou_dt is null ), 0) as su41," & vbCrLf & _
                "isnull((SELECT SUM(v.Syohin_su1) FROM v_syohin_detail as v " & vbCrLf & _
                "WHERE v.company_cd = t.company_cd and " & vbCrLf & _
                "v.syohin_id1 = t.syohin_id1 and " & vbCrLf & _
                "v.yotei_dt = dateadd(day,41,@dt) and v.hasou_dt is null ), 0) as su42," & vbCrLf & _
                "m_company.company_name" & vbCrLf & _
                "From v_syohin_detail t LEFT OUTER JOIN m_syohin ON " & vbCrLf & _
                "t.syohin_id1 = m_syohin.syohin_cd and" & vbCrLf & _
                " t.company_cd = m_syohin.company_cd  left outer join m_company on t.company_cd = m_company.company_cd" & vbCrLf & _
                "WHERE ( t.company_cd = @com   and  t.hasou_dt is null and t.yotei_dt is null )  or" & vbCrLf & _
                "( t.company_cd = @com   and t.hasou_dt is null and t.yotei_dt between @dt and dateadd(day,41,@dt) )" & vbCrLf & _
                "Group By t.company_cd, " & vbCrLf & _
                "t.syohin_id1 , " & vbCrLf & _
                "t.syohin_name, serchcd, m_company.company_name" & vbCrLf & _
                "ORDER BY 1, 3" & vbCrLf
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@com", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@cdt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DsList.v_syohin_detailDataTable, ByVal dt As Global.System.Nullable(Of Date), ByVal com As String, ByVal cdt As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(com,String)
            End If
            If (cdt.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(cdt.Value,Date)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal dt As Global.System.Nullable(Of Date), ByVal com As String, ByVal cdt As Global.System.Nullable(Of Date)) As DsList.v_syohin_detailDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (dt.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(com,String)
            End If
            If (cdt.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(cdt.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As DsList.v_syohin_detailDataTable = New DsList.v_syohin_detailDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set(ByVal value As Integer)
                For i As Integer = 0 To (Me.CommandCollection.Length - 1)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                Next
            End Set
        End Property

    End Class
    
End Namespace
