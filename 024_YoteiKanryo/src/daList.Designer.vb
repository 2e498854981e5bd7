'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("daList"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class daList
    Inherits Global.System.Data.DataSet
    
    Private tableyoteisyukei As yoteisyukeiDataTable
    
    Private tablemihasouList As mihasouListDataTable
    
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
            If (Not (ds.Tables("yoteisyukei")) Is Nothing) Then
                MyBase.Tables.Add(New yoteisyukeiDataTable(ds.Tables("yoteisyukei")))
            End If
            If (Not (ds.Tables("mihasouList")) Is Nothing) Then
                MyBase.Tables.Add(New mihasouListDataTable(ds.Tables("mihasouList")))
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property yoteisyukei() As yoteisyukeiDataTable
        Get
            Return Me.tableyoteisyukei
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property mihasouList() As mihasouListDataTable
        Get
            Return Me.tablemihasouList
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
        Dim cln As daList = CType(MyBase.Clone,daList)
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
            If (Not (ds.Tables("yoteisyukei")) Is Nothing) Then
                MyBase.Tables.Add(New yoteisyukeiDataTable(ds.Tables("yoteisyukei")))
            End If
            If (Not (ds.Tables("mihasouList")) Is Nothing) Then
                MyBase.Tables.Add(New mihasouListDataTable(ds.Tables("mihasouList")))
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
        Me.tableyoteisyukei = CType(MyBase.Tables("yoteisyukei"),yoteisyukeiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableyoteisyukei) Is Nothing) Then
                Me.tableyoteisyukei.InitVars
            End If
        End If
        Me.tablemihasouList = CType(MyBase.Tables("mihasouList"),mihasouListDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemihasouList) Is Nothing) Then
                Me.tablemihasouList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "daList"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/daList.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableyoteisyukei = New yoteisyukeiDataTable()
        MyBase.Tables.Add(Me.tableyoteisyukei)
        Me.tablemihasouList = New mihasouListDataTable()
        MyBase.Tables.Add(Me.tablemihasouList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeyoteisyukei() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializemihasouList() As Boolean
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
        Dim ds As daList = New daList()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub yoteisyukeiRowChangeEventHandler(ByVal sender As Object, ByVal e As yoteisyukeiRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub mihasouListRowChangeEventHandler(ByVal sender As Object, ByVal e As mihasouListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class yoteisyukeiDataTable
        Inherits Global.System.Data.TypedTableBase(Of yoteisyukeiRow)
        
        Private columncompcd As Global.System.Data.DataColumn
        
        Private columncd1 As Global.System.Data.DataColumn
        
        Private columnitem1 As Global.System.Data.DataColumn
        
        Private columnsuryo_z As Global.System.Data.DataColumn
        
        Private columndt_name As Global.System.Data.DataColumn
        
        Private columndt_s As Global.System.Data.DataColumn
        
        Private columndt_e As Global.System.Data.DataColumn
        
        Private columnitem_name1 As Global.System.Data.DataColumn
        
        Private columncompname As Global.System.Data.DataColumn
        
        Private columnyoteisuryo As Global.System.Data.DataColumn
        
        Private columnunionno As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "yoteisyukei"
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
        Public ReadOnly Property compcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompcd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cd1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suryo_zColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo_z
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_e
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item_name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem_name1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property compnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property yoteisuryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyoteisuryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property unionnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnunionno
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As yoteisyukeiRow
            Get
                Return CType(Me.Rows(index),yoteisyukeiRow)
            End Get
        End Property
        
        Public Event yoteisyukeiRowChanging As yoteisyukeiRowChangeEventHandler
        
        Public Event yoteisyukeiRowChanged As yoteisyukeiRowChangeEventHandler
        
        Public Event yoteisyukeiRowDeleting As yoteisyukeiRowChangeEventHandler
        
        Public Event yoteisyukeiRowDeleted As yoteisyukeiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddyoteisyukeiRow(ByVal row As yoteisyukeiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddyoteisyukeiRow(ByVal compcd As String, ByVal cd1 As String, ByVal item1 As String, ByVal suryo_z As Decimal, ByVal dt_name As String, ByVal dt_s As String, ByVal dt_e As String, ByVal item_name1 As String, ByVal compname As String, ByVal yoteisuryo As Decimal, ByVal unionno As Integer) As yoteisyukeiRow
            Dim rowyoteisyukeiRow As yoteisyukeiRow = CType(Me.NewRow,yoteisyukeiRow)
            Dim columnValuesArray() As Object = New Object() {compcd, cd1, item1, suryo_z, dt_name, dt_s, dt_e, item_name1, compname, yoteisuryo, unionno}
            rowyoteisyukeiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowyoteisyukeiRow)
            Return rowyoteisyukeiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As yoteisyukeiDataTable = CType(MyBase.Clone,yoteisyukeiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New yoteisyukeiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncompcd = MyBase.Columns("compcd")
            Me.columncd1 = MyBase.Columns("cd1")
            Me.columnitem1 = MyBase.Columns("item1")
            Me.columnsuryo_z = MyBase.Columns("suryo_z")
            Me.columndt_name = MyBase.Columns("dt_name")
            Me.columndt_s = MyBase.Columns("dt_s")
            Me.columndt_e = MyBase.Columns("dt_e")
            Me.columnitem_name1 = MyBase.Columns("item_name1")
            Me.columncompname = MyBase.Columns("compname")
            Me.columnyoteisuryo = MyBase.Columns("yoteisuryo")
            Me.columnunionno = MyBase.Columns("unionno")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncompcd = New Global.System.Data.DataColumn("compcd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompcd)
            Me.columncd1 = New Global.System.Data.DataColumn("cd1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncd1)
            Me.columnitem1 = New Global.System.Data.DataColumn("item1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem1)
            Me.columnsuryo_z = New Global.System.Data.DataColumn("suryo_z", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo_z)
            Me.columndt_name = New Global.System.Data.DataColumn("dt_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_name)
            Me.columndt_s = New Global.System.Data.DataColumn("dt_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_s)
            Me.columndt_e = New Global.System.Data.DataColumn("dt_e", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_e)
            Me.columnitem_name1 = New Global.System.Data.DataColumn("item_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem_name1)
            Me.columncompname = New Global.System.Data.DataColumn("compname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompname)
            Me.columnyoteisuryo = New Global.System.Data.DataColumn("yoteisuryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyoteisuryo)
            Me.columnunionno = New Global.System.Data.DataColumn("unionno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunionno)
            Me.columncompcd.ReadOnly = true
            Me.columncompcd.MaxLength = 10
            Me.columncd1.ReadOnly = true
            Me.columncd1.MaxLength = 10
            Me.columnitem1.ReadOnly = true
            Me.columnitem1.MaxLength = 50
            Me.columnsuryo_z.ReadOnly = true
            Me.columndt_name.ReadOnly = true
            Me.columndt_name.MaxLength = 6
            Me.columndt_s.ReadOnly = true
            Me.columndt_s.MaxLength = 1024
            Me.columndt_e.ReadOnly = true
            Me.columndt_e.MaxLength = 1024
            Me.columnitem_name1.ReadOnly = true
            Me.columnitem_name1.MaxLength = 6
            Me.columncompname.ReadOnly = true
            Me.columncompname.MaxLength = 30
            Me.columnyoteisuryo.ReadOnly = true
            Me.columnunionno.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewyoteisyukeiRow() As yoteisyukeiRow
            Return CType(Me.NewRow,yoteisyukeiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New yoteisyukeiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(yoteisyukeiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.yoteisyukeiRowChangedEvent) Is Nothing) Then
                RaiseEvent yoteisyukeiRowChanged(Me, New yoteisyukeiRowChangeEvent(CType(e.Row,yoteisyukeiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.yoteisyukeiRowChangingEvent) Is Nothing) Then
                RaiseEvent yoteisyukeiRowChanging(Me, New yoteisyukeiRowChangeEvent(CType(e.Row,yoteisyukeiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.yoteisyukeiRowDeletedEvent) Is Nothing) Then
                RaiseEvent yoteisyukeiRowDeleted(Me, New yoteisyukeiRowChangeEvent(CType(e.Row,yoteisyukeiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.yoteisyukeiRowDeletingEvent) Is Nothing) Then
                RaiseEvent yoteisyukeiRowDeleting(Me, New yoteisyukeiRowChangeEvent(CType(e.Row,yoteisyukeiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveyoteisyukeiRow(ByVal row As yoteisyukeiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As daList = New daList()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "yoteisyukeiDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class mihasouListDataTable
        Inherits Global.System.Data.TypedTableBase(Of mihasouListRow)
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        Private columnirai_name As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnhasou_dt As Global.System.Data.DataColumn
        
        Private columnyotei_dt As Global.System.Data.DataColumn
        
        Private columnDen_toiawase As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columndt_s As Global.System.Data.DataColumn
        
        Private columndt_e As Global.System.Data.DataColumn
        
        Private columnriyu As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "mihasouList"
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
        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property den_toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnden_toroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property yotei_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyotei_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Den_toiawaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDen_toiawase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_e
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riyuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriyu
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As mihasouListRow
            Get
                Return CType(Me.Rows(index),mihasouListRow)
            End Get
        End Property
        
        Public Event mihasouListRowChanging As mihasouListRowChangeEventHandler
        
        Public Event mihasouListRowChanged As mihasouListRowChangeEventHandler
        
        Public Event mihasouListRowDeleting As mihasouListRowChangeEventHandler
        
        Public Event mihasouListRowDeleted As mihasouListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddmihasouListRow(ByVal row As mihasouListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddmihasouListRow( _
                    ByVal Denno As Decimal,  _
                    ByVal den_toroku_dt As Date,  _
                    ByVal irai_name As String,  _
                    ByVal todoke_name As String,  _
                    ByVal sort_no As Decimal,  _
                    ByVal hasou_dt As Date,  _
                    ByVal yotei_dt As Date,  _
                    ByVal Den_toiawase As String,  _
                    ByVal company_name As String,  _
                    ByVal company_cd As String,  _
                    ByVal dt_s As Date,  _
                    ByVal dt_e As Date,  _
                    ByVal riyu As String) As mihasouListRow
            Dim rowmihasouListRow As mihasouListRow = CType(Me.NewRow,mihasouListRow)
            Dim columnValuesArray() As Object = New Object() {Denno, den_toroku_dt, irai_name, todoke_name, sort_no, hasou_dt, yotei_dt, Den_toiawase, company_name, company_cd, dt_s, dt_e, riyu}
            rowmihasouListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowmihasouListRow)
            Return rowmihasouListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As mihasouListDataTable = CType(MyBase.Clone,mihasouListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New mihasouListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnhasou_dt = MyBase.Columns("hasou_dt")
            Me.columnyotei_dt = MyBase.Columns("yotei_dt")
            Me.columnDen_toiawase = MyBase.Columns("Den_toiawase")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columndt_s = MyBase.Columns("dt_s")
            Me.columndt_e = MyBase.Columns("dt_e")
            Me.columnriyu = MyBase.Columns("riyu")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columnhasou_dt = New Global.System.Data.DataColumn("hasou_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasou_dt)
            Me.columnyotei_dt = New Global.System.Data.DataColumn("yotei_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyotei_dt)
            Me.columnDen_toiawase = New Global.System.Data.DataColumn("Den_toiawase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDen_toiawase)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columndt_s = New Global.System.Data.DataColumn("dt_s", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_s)
            Me.columndt_e = New Global.System.Data.DataColumn("dt_e", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_e)
            Me.columnriyu = New Global.System.Data.DataColumn("riyu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriyu)
            Me.columnDenno.AllowDBNull = false
            Me.columnden_toroku_dt.AllowDBNull = false
            Me.columnirai_name.MaxLength = 50
            Me.columntodoke_name.MaxLength = 50
            Me.columnDen_toiawase.MaxLength = 50
            Me.columncompany_name.MaxLength = 30
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columndt_s.ReadOnly = true
            Me.columndt_e.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewmihasouListRow() As mihasouListRow
            Return CType(Me.NewRow,mihasouListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New mihasouListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(mihasouListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.mihasouListRowChangedEvent) Is Nothing) Then
                RaiseEvent mihasouListRowChanged(Me, New mihasouListRowChangeEvent(CType(e.Row,mihasouListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.mihasouListRowChangingEvent) Is Nothing) Then
                RaiseEvent mihasouListRowChanging(Me, New mihasouListRowChangeEvent(CType(e.Row,mihasouListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.mihasouListRowDeletedEvent) Is Nothing) Then
                RaiseEvent mihasouListRowDeleted(Me, New mihasouListRowChangeEvent(CType(e.Row,mihasouListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.mihasouListRowDeletingEvent) Is Nothing) Then
                RaiseEvent mihasouListRowDeleting(Me, New mihasouListRowChangeEvent(CType(e.Row,mihasouListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovemihasouListRow(ByVal row As mihasouListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As daList = New daList()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "mihasouListDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class yoteisyukeiRow
        Inherits Global.System.Data.DataRow
        
        Private tableyoteisyukei As yoteisyukeiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableyoteisyukei = CType(Me.Table,yoteisyukeiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compcd() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.compcdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'compcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.compcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.cd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'cd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.cd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.suryo_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'suryo_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.suryo_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.dt_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.dt_eColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.item_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'item_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.item_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compname() As String
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.compnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'compname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.compnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property yoteisuryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.yoteisuryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'yoteisuryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.yoteisuryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property unionno() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableyoteisyukei.unionnoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'yoteisyukei' にある列 'unionno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableyoteisyukei.unionnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscompcdNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.compcdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcompcdNull()
            Me(Me.tableyoteisyukei.compcdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd1Null() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.cd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd1Null()
            Me(Me.tableyoteisyukei.cd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableyoteisyukei.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuryo_zNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.suryo_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuryo_zNull()
            Me(Me.tableyoteisyukei.suryo_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableyoteisyukei.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableyoteisyukei.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableyoteisyukei.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name1Null() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.item_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name1Null()
            Me(Me.tableyoteisyukei.item_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscompnameNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.compnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcompnameNull()
            Me(Me.tableyoteisyukei.compnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsyoteisuryoNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.yoteisuryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetyoteisuryoNull()
            Me(Me.tableyoteisyukei.yoteisuryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsunionnoNull() As Boolean
            Return Me.IsNull(Me.tableyoteisyukei.unionnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetunionnoNull()
            Me(Me.tableyoteisyukei.unionnoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class mihasouListRow
        Inherits Global.System.Data.DataRow
        
        Private tablemihasouList As mihasouListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemihasouList = CType(Me.Table,mihasouListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denno() As Decimal
            Get
                Return CType(Me(Me.tablemihasouList.DennoColumn),Decimal)
            End Get
            Set
                Me(Me.tablemihasouList.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property den_toroku_dt() As Date
            Get
                Return CType(Me(Me.tablemihasouList.den_toroku_dtColumn),Date)
            End Get
            Set
                Me(Me.tablemihasouList.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property todoke_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.todoke_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'todoke_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.todoke_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasou_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.hasou_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'hasou_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.hasou_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property yotei_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.yotei_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'yotei_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.yotei_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Den_toiawase() As String
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.Den_toiawaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'Den_toiawase' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.Den_toiawaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablemihasouList.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablemihasouList.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.dt_sColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.dt_eColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riyu() As String
            Get
                Try 
                    Return CType(Me(Me.tablemihasouList.riyuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'mihasouList' にある列 'riyu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemihasouList.riyuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isirai_nameNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.irai_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setirai_nameNull()
            Me(Me.tablemihasouList.irai_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istodoke_nameNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.todoke_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settodoke_nameNull()
            Me(Me.tablemihasouList.todoke_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issort_noNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.sort_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsort_noNull()
            Me(Me.tablemihasouList.sort_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishasou_dtNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.hasou_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethasou_dtNull()
            Me(Me.tablemihasouList.hasou_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isyotei_dtNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.yotei_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setyotei_dtNull()
            Me(Me.tablemihasouList.yotei_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDen_toiawaseNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.Den_toiawaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDen_toiawaseNull()
            Me(Me.tablemihasouList.Den_toiawaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tablemihasouList.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tablemihasouList.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tablemihasouList.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriyuNull() As Boolean
            Return Me.IsNull(Me.tablemihasouList.riyuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriyuNull()
            Me(Me.tablemihasouList.riyuColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class yoteisyukeiRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As yoteisyukeiRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As yoteisyukeiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As yoteisyukeiRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class mihasouListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As mihasouListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As mihasouListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As mihasouListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
