<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsList")>  _
Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Private tableDtYoyakuMeisai As DtYoyakuMeisaiDataTable
    
    Private tablev_syohin_detail As v_syohin_detailDataTable
    
    Private tablemeibo_list As meibo_listDataTable
    
    Private tableselected_list As selected_listDataTable
    
    Private tableFAXSOUHU As FAXSOUHUDataTable
    
    Private tableYoyakuJokyoMeisai As YoyakuJokyoMeisaiDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("DtYoyakuMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New DtYoyakuMeisaiDataTable(ds.Tables("DtYoyakuMeisai")))
            End If
            If (Not (ds.Tables("v_syohin_detail")) Is Nothing) Then
                MyBase.Tables.Add(New v_syohin_detailDataTable(ds.Tables("v_syohin_detail")))
            End If
            If (Not (ds.Tables("meibo_list")) Is Nothing) Then
                MyBase.Tables.Add(New meibo_listDataTable(ds.Tables("meibo_list")))
            End If
            If (Not (ds.Tables("selected_list")) Is Nothing) Then
                MyBase.Tables.Add(New selected_listDataTable(ds.Tables("selected_list")))
            End If
            If (Not (ds.Tables("FAXSOUHU")) Is Nothing) Then
                MyBase.Tables.Add(New FAXSOUHUDataTable(ds.Tables("FAXSOUHU")))
            End If
            If (Not (ds.Tables("YoyakuJokyoMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New YoyakuJokyoMeisaiDataTable(ds.Tables("YoyakuJokyoMeisai")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DtYoyakuMeisai() As DtYoyakuMeisaiDataTable
        Get
            Return Me.tableDtYoyakuMeisai
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property v_syohin_detail() As v_syohin_detailDataTable
        Get
            Return Me.tablev_syohin_detail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property meibo_list() As meibo_listDataTable
        Get
            Return Me.tablemeibo_list
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property selected_list() As selected_listDataTable
        Get
            Return Me.tableselected_list
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FAXSOUHU() As FAXSOUHUDataTable
        Get
            Return Me.tableFAXSOUHU
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property YoyakuJokyoMeisai() As YoyakuJokyoMeisaiDataTable
        Get
            Return Me.tableYoyakuJokyoMeisai
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsList = CType(MyBase.Clone,DsList)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("DtYoyakuMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New DtYoyakuMeisaiDataTable(ds.Tables("DtYoyakuMeisai")))
            End If
            If (Not (ds.Tables("v_syohin_detail")) Is Nothing) Then
                MyBase.Tables.Add(New v_syohin_detailDataTable(ds.Tables("v_syohin_detail")))
            End If
            If (Not (ds.Tables("meibo_list")) Is Nothing) Then
                MyBase.Tables.Add(New meibo_listDataTable(ds.Tables("meibo_list")))
            End If
            If (Not (ds.Tables("selected_list")) Is Nothing) Then
                MyBase.Tables.Add(New selected_listDataTable(ds.Tables("selected_list")))
            End If
            If (Not (ds.Tables("FAXSOUHU")) Is Nothing) Then
                MyBase.Tables.Add(New FAXSOUHUDataTable(ds.Tables("FAXSOUHU")))
            End If
            If (Not (ds.Tables("YoyakuJokyoMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New YoyakuJokyoMeisaiDataTable(ds.Tables("YoyakuJokyoMeisai")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDtYoyakuMeisai = CType(MyBase.Tables("DtYoyakuMeisai"),DtYoyakuMeisaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDtYoyakuMeisai) Is Nothing) Then
                Me.tableDtYoyakuMeisai.InitVars
            End If
        End If
        Me.tablev_syohin_detail = CType(MyBase.Tables("v_syohin_detail"),v_syohin_detailDataTable)
        If (initTable = true) Then
            If (Not (Me.tablev_syohin_detail) Is Nothing) Then
                Me.tablev_syohin_detail.InitVars
            End If
        End If
        Me.tablemeibo_list = CType(MyBase.Tables("meibo_list"),meibo_listDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemeibo_list) Is Nothing) Then
                Me.tablemeibo_list.InitVars
            End If
        End If
        Me.tableselected_list = CType(MyBase.Tables("selected_list"),selected_listDataTable)
        If (initTable = true) Then
            If (Not (Me.tableselected_list) Is Nothing) Then
                Me.tableselected_list.InitVars
            End If
        End If
        Me.tableFAXSOUHU = CType(MyBase.Tables("FAXSOUHU"),FAXSOUHUDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFAXSOUHU) Is Nothing) Then
                Me.tableFAXSOUHU.InitVars
            End If
        End If
        Me.tableYoyakuJokyoMeisai = CType(MyBase.Tables("YoyakuJokyoMeisai"),YoyakuJokyoMeisaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableYoyakuJokyoMeisai) Is Nothing) Then
                Me.tableYoyakuJokyoMeisai.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsList"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsList.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDtYoyakuMeisai = New DtYoyakuMeisaiDataTable()
        MyBase.Tables.Add(Me.tableDtYoyakuMeisai)
        Me.tablev_syohin_detail = New v_syohin_detailDataTable()
        MyBase.Tables.Add(Me.tablev_syohin_detail)
        Me.tablemeibo_list = New meibo_listDataTable()
        MyBase.Tables.Add(Me.tablemeibo_list)
        Me.tableselected_list = New selected_listDataTable()
        MyBase.Tables.Add(Me.tableselected_list)
        Me.tableFAXSOUHU = New FAXSOUHUDataTable()
        MyBase.Tables.Add(Me.tableFAXSOUHU)
        Me.tableYoyakuJokyoMeisai = New YoyakuJokyoMeisaiDataTable()
        MyBase.Tables.Add(Me.tableYoyakuJokyoMeisai)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDtYoyakuMeisai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializev_syohin_detail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializemeibo_list() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeselected_list() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFAXSOUHU() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeYoyakuJokyoMeisai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsList = New DsList()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DtYoyakuMeisaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of DtYoyakuMeisaiRow)
        
        Private columnsyohin_id As Global.System.Data.DataColumn
        
        Private columnhaitatsu_yotei_dt As Global.System.Data.DataColumn
        
        Private columnreserve_no As Global.System.Data.DataColumn
        
        Private columnirai_id As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columnCustomer_tel As Global.System.Data.DataColumn
        
        Private columnsyohin_name As Global.System.Data.DataColumn
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DtYoyakuMeisai"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property haitatsu_yotei_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatsu_yotei_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reserve_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreserve_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property irai_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property den_toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnden_toroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DtYoyakuMeisaiRow
            Get
                Return CType(Me.Rows(index),DtYoyakuMeisaiRow)
            End Get
        End Property
        
        Public Event DtYoyakuMeisaiRowChanging As DtYoyakuMeisaiRowChangeEventHandler
        
        Public Event DtYoyakuMeisaiRowChanged As DtYoyakuMeisaiRowChangeEventHandler
        
        Public Event DtYoyakuMeisaiRowDeleting As DtYoyakuMeisaiRowChangeEventHandler
        
        Public Event DtYoyakuMeisaiRowDeleted As DtYoyakuMeisaiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDtYoyakuMeisaiRow(ByVal row As DtYoyakuMeisaiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDtYoyakuMeisaiRow(ByVal syohin_id As String, ByVal haitatsu_yotei_dt As Date, ByVal reserve_no As Decimal, ByVal irai_id As Decimal, ByVal Customer_name As String, ByVal Customer_tel As String, ByVal syohin_name As String, ByVal den_toroku_dt As Date) As DtYoyakuMeisaiRow
            Dim rowDtYoyakuMeisaiRow As DtYoyakuMeisaiRow = CType(Me.NewRow,DtYoyakuMeisaiRow)
            Dim columnValuesArray() As Object = New Object() {syohin_id, haitatsu_yotei_dt, reserve_no, irai_id, Customer_name, Customer_tel, syohin_name, den_toroku_dt}
            rowDtYoyakuMeisaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDtYoyakuMeisaiRow)
            Return rowDtYoyakuMeisaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DtYoyakuMeisaiDataTable = CType(MyBase.Clone,DtYoyakuMeisaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DtYoyakuMeisaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsyohin_id = MyBase.Columns("syohin_id")
            Me.columnhaitatsu_yotei_dt = MyBase.Columns("haitatsu_yotei_dt")
            Me.columnreserve_no = MyBase.Columns("reserve_no")
            Me.columnirai_id = MyBase.Columns("irai_id")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnCustomer_tel = MyBase.Columns("Customer_tel")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsyohin_id = New Global.System.Data.DataColumn("syohin_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id)
            Me.columnhaitatsu_yotei_dt = New Global.System.Data.DataColumn("haitatsu_yotei_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhaitatsu_yotei_dt)
            Me.columnreserve_no = New Global.System.Data.DataColumn("reserve_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreserve_no)
            Me.columnirai_id = New Global.System.Data.DataColumn("irai_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_id)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnCustomer_tel = New Global.System.Data.DataColumn("Customer_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_tel)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnsyohin_id.MaxLength = 13
            Me.columnreserve_no.AllowDBNull = false
            Me.columnCustomer_name.MaxLength = 50
            Me.columnCustomer_tel.MaxLength = 15
            Me.columnsyohin_name.MaxLength = 50
            Me.columnden_toroku_dt.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDtYoyakuMeisaiRow() As DtYoyakuMeisaiRow
            Return CType(Me.NewRow,DtYoyakuMeisaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DtYoyakuMeisaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DtYoyakuMeisaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DtYoyakuMeisaiRowChanged(Me, New DtYoyakuMeisaiRowChangeEvent(CType(e.Row,DtYoyakuMeisaiRow), e.Action))
        End Sub
        
    End Class
    
End Class
