' Holds twelve named tables in one DataSet subclass and keeps a typed field for each table in step
' with the base Tables collection. The public constructor builds every table through InitClass,
' while deserialization and XML reading instead wrap the tables found in a scratch DataSet, copy
' its settings, merge its contents in and then call InitVars. InitVars binds each field by looking
' up its table name, so a field is only as current as the last call to it. SchemaChanged reruns
' InitVars whenever a table or relation is removed. GetTypedDataSetSchema describes the type to
' XML serialization by adding this dataset's schema to a schema set, unless a byte-identical copy
' is already there.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Ds_syukei"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed handle to the table named "uriage_syukei" inside MyBase.Tables. InitClass sets it, and
    ''' InitVars re-reads it by name, so it becomes Nothing when a deserialized schema has no table
    ''' of that name.
    ''' </summary>
    Private tableuriage_syukei As uriage_syukeiDataTable
    
    ''' <summary>
    ''' Each of the table fields follows the same rule as the first: it is set in InitClass and
    ''' rebound by name in InitVars.
    ''' </summary>
    Private tableuriage_syukei_before As uriage_syukei_beforeDataTable
    
    Private tableuriage_syukei1 As uriage_syukei1DataTable
    
    Private tableuriage_syukei2 As uriage_syukei2DataTable
    
    Private tableuriage_syukei_before1 As uriage_syukei_before1DataTable
    
    Private tableuriage_syukei_before2 As uriage_syukei_before2DataTable
    
    Private tableuriage_syukei3 As uriage_syukei3DataTable
    
    Private tableuriage_syukei_before3 As uriage_syukei_before3DataTable
    
    Private tableuriage_syukei4 As uriage_syukei4DataTable
    
    Private tableuriage_syukei_before4 As uriage_syukei_before4DataTable
    
    Private tablezennentaihi As zennentaihiDataTable
    
    Private tablekenbetu As kenbetuDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema, and InitClass sets the same value again. The overridden
    ''' SchemaSerializationMode property reads and writes only this field, and Clone copies it to
    ''' the copy.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' InitClass adds all twelve tables between BeginInit and EndInit, so the whole structure
        ' is in place before initialization ends.
        Me.BeginInit
        Me.InitClass
        ' The handler is attached only after InitClass has added the tables. SchemaChanged acts
        ' only on removals, so a later Tables.Remove or Relations.Remove makes the typed fields be
        ' looked up again.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False keeps the base constructor from building the structure, so the code below
        ' creates it from the serialized form.
        MyBase.New(info, context, false)
        ' In binary form the base constructor has already restored the tables, so only the typed
        ' fields are rebound. Passing False skips each table's own InitVars.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as an XML string under the key "XmlSchema".
        ' SerializationInfo.GetValue throws when that key is missing.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is parsed into a scratch DataSet, and every table found
        ' there by an expected name is wrapped in its typed class.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Names are matched exactly. A table missing from the schema leaves its field Nothing
            ' after InitVars, and a table under an unexpected name is still brought in by the
            ' Merge below, as a plain DataTable.
            If (Not (ds.Tables("uriage_syukei")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukeiDataTable(ds.Tables("uriage_syukei")))
            End If
            If (Not (ds.Tables("uriage_syukei_before")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_beforeDataTable(ds.Tables("uriage_syukei_before")))
            End If
            If (Not (ds.Tables("uriage_syukei1")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei1DataTable(ds.Tables("uriage_syukei1")))
            End If
            If (Not (ds.Tables("uriage_syukei2")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei2DataTable(ds.Tables("uriage_syukei2")))
            End If
            If (Not (ds.Tables("uriage_syukei_before1")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before1DataTable(ds.Tables("uriage_syukei_before1")))
            End If
            If (Not (ds.Tables("uriage_syukei_before2")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before2DataTable(ds.Tables("uriage_syukei_before2")))
            End If
            If (Not (ds.Tables("uriage_syukei3")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei3DataTable(ds.Tables("uriage_syukei3")))
            End If
            If (Not (ds.Tables("uriage_syukei_before3")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before3DataTable(ds.Tables("uriage_syukei_before3")))
            End If
            If (Not (ds.Tables("uriage_syukei4")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei4DataTable(ds.Tables("uriage_syukei4")))
            End If
            If (Not (ds.Tables("uriage_syukei_before4")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before4DataTable(ds.Tables("uriage_syukei_before4")))
            End If
            If (Not (ds.Tables("zennentaihi")) Is Nothing) Then
                MyBase.Tables.Add(New zennentaihiDataTable(ds.Tables("zennentaihi")))
            End If
            If (Not (ds.Tables("kenbetu")) Is Nothing) Then
                MyBase.Tables.Add(New kenbetuDataTable(ds.Tables("kenbetu")))
            End If
            ' The dataset-level settings are copied from the scratch set, so the typed set reports
            ' the same name, namespace, locale, case rule and constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The typed tables added above carry only table-level settings and no columns. A Merge
            ' with MissingSchemaAction.Add supplies their columns and constraints from the scratch
            ' set.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds the fields after the Merge and lets each table run its own InitVars now that
            ' its columns exist.
            Me.InitVars
        Else
            ' With ExcludeSchema the schema string is applied straight to this instance instead of
            ' going through a scratch set.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' The scratch DataSet above read only a schema, so the rows are restored here, after the
        ' structure has been rebuilt.
        Me.GetSerializationData(info, context)
        ' The handlers are attached last, so removals made during the rebuild do not trigger
        ' InitVars.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field without a lookup, so it can be Nothing after deserialization or
    ''' after the table has been removed. Browsable(False) keeps it out of property grids.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei() As uriage_syukeiDataTable
        Get
            Return Me.tableuriage_syukei
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei_before() As uriage_syukei_beforeDataTable
        Get
            Return Me.tableuriage_syukei_before
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei1() As uriage_syukei1DataTable
        Get
            Return Me.tableuriage_syukei1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei2() As uriage_syukei2DataTable
        Get
            Return Me.tableuriage_syukei2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei_before1() As uriage_syukei_before1DataTable
        Get
            Return Me.tableuriage_syukei_before1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei_before2() As uriage_syukei_before2DataTable
        Get
            Return Me.tableuriage_syukei_before2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei3() As uriage_syukei3DataTable
        Get
            Return Me.tableuriage_syukei3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei_before3() As uriage_syukei_before3DataTable
        Get
            Return Me.tableuriage_syukei_before3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei4() As uriage_syukei4DataTable
        Get
            Return Me.tableuriage_syukei4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uriage_syukei_before4() As uriage_syukei_before4DataTable
        Get
            Return Me.tableuriage_syukei_before4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property zennentaihi() As zennentaihiDataTable
        Get
            Return Me.tablezennentaihi
        End Get
    End Property
    
    ''' <summary>
    ''' The same cached-field rule holds for every table property down to this one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property kenbetu() As kenbetuDataTable
        Get
            Return Me.tablekenbetu
        End Get
    End Property
    
    ''' <summary>
    ''' Reads and writes the private field instead of base state. Browsable and Visible let a
    ''' designer show and persist the setting.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' base collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Hidden from designer serialization like Tables. No relations are created in InitClass, so
    ''' the collection starts empty.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Base-class hook that rebuilds the full set of twelve tables through InitClass, inside
    ''' BeginInit and EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the structure into a new instance of this type. The copy's typed
        ' fields are then rebound by name so they point at the copy's own tables.
        Dim cln As Ds_syukei = CType(MyBase.Clone,Ds_syukei)
        cln.InitVars
        ' The serialization mode lives in a private field, so it is copied explicitly.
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
        ' Used when this set is read through XML serialization. It follows the same
        ' wrap-then-merge path as the deserialization constructor, but the scratch set reads the
        ' schema and the data together from one reader.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the current tables and data first, so the tables added below do not
            ' clash by name with the ones InitClass created.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on a fresh DataSet reads an inline schema and the rows. Both reach this
            ' instance through the Merge below.
            ds.ReadXml(reader)
            If (Not (ds.Tables("uriage_syukei")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukeiDataTable(ds.Tables("uriage_syukei")))
            End If
            If (Not (ds.Tables("uriage_syukei_before")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_beforeDataTable(ds.Tables("uriage_syukei_before")))
            End If
            If (Not (ds.Tables("uriage_syukei1")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei1DataTable(ds.Tables("uriage_syukei1")))
            End If
            If (Not (ds.Tables("uriage_syukei2")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei2DataTable(ds.Tables("uriage_syukei2")))
            End If
            If (Not (ds.Tables("uriage_syukei_before1")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before1DataTable(ds.Tables("uriage_syukei_before1")))
            End If
            If (Not (ds.Tables("uriage_syukei_before2")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before2DataTable(ds.Tables("uriage_syukei_before2")))
            End If
            If (Not (ds.Tables("uriage_syukei3")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei3DataTable(ds.Tables("uriage_syukei3")))
            End If
            If (Not (ds.Tables("uriage_syukei_before3")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before3DataTable(ds.Tables("uriage_syukei_before3")))
            End If
            If (Not (ds.Tables("uriage_syukei4")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei4DataTable(ds.Tables("uriage_syukei4")))
            End If
            If (Not (ds.Tables("uriage_syukei_before4")) Is Nothing) Then
                MyBase.Tables.Add(New uriage_syukei_before4DataTable(ds.Tables("uriage_syukei_before4")))
            End If
            If (Not (ds.Tables("zennentaihi")) Is Nothing) Then
                MyBase.Tables.Add(New zennentaihiDataTable(ds.Tables("zennentaihi")))
            End If
            If (Not (ds.Tables("kenbetu")) Is Nothing) Then
                MyBase.Tables.Add(New kenbetuDataTable(ds.Tables("kenbetu")))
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
            ' Without an inline schema the XML is read into the existing structure, and the fields
            ' are then rebound.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to a memory stream and parsed back, which gives an XmlSchema
        ' object for the current structure.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream at its end, so the position is reset to zero before
        ' reading. Otherwise the parse would see no input.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        ' Same as InitVars(True): it rebinds the fields and also lets each table run its own
        ' InitVars.
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks the table up by name. A missing name gives Nothing. A table of that name that is
        ' not the typed class makes CType throw InvalidCastException.
        Me.tableuriage_syukei = CType(MyBase.Tables("uriage_syukei"),uriage_syukeiDataTable)
        ' initTable controls only whether the table's own InitVars runs. The field is reassigned
        ' either way, and a Nothing table is skipped.
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei) Is Nothing) Then
                Me.tableuriage_syukei.InitVars
            End If
        End If
        Me.tableuriage_syukei_before = CType(MyBase.Tables("uriage_syukei_before"),uriage_syukei_beforeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei_before) Is Nothing) Then
                Me.tableuriage_syukei_before.InitVars
            End If
        End If
        Me.tableuriage_syukei1 = CType(MyBase.Tables("uriage_syukei1"),uriage_syukei1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei1) Is Nothing) Then
                Me.tableuriage_syukei1.InitVars
            End If
        End If
        Me.tableuriage_syukei2 = CType(MyBase.Tables("uriage_syukei2"),uriage_syukei2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei2) Is Nothing) Then
                Me.tableuriage_syukei2.InitVars
            End If
        End If
        Me.tableuriage_syukei_before1 = CType(MyBase.Tables("uriage_syukei_before1"),uriage_syukei_before1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei_before1) Is Nothing) Then
                Me.tableuriage_syukei_before1.InitVars
            End If
        End If
        Me.tableuriage_syukei_before2 = CType(MyBase.Tables("uriage_syukei_before2"),uriage_syukei_before2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei_before2) Is Nothing) Then
                Me.tableuriage_syukei_before2.InitVars
            End If
        End If
        Me.tableuriage_syukei3 = CType(MyBase.Tables("uriage_syukei3"),uriage_syukei3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei3) Is Nothing) Then
                Me.tableuriage_syukei3.InitVars
            End If
        End If
        Me.tableuriage_syukei_before3 = CType(MyBase.Tables("uriage_syukei_before3"),uriage_syukei_before3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei_before3) Is Nothing) Then
                Me.tableuriage_syukei_before3.InitVars
            End If
        End If
        Me.tableuriage_syukei4 = CType(MyBase.Tables("uriage_syukei4"),uriage_syukei4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei4) Is Nothing) Then
                Me.tableuriage_syukei4.InitVars
            End If
        End If
        Me.tableuriage_syukei_before4 = CType(MyBase.Tables("uriage_syukei_before4"),uriage_syukei_before4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableuriage_syukei_before4) Is Nothing) Then
                Me.tableuriage_syukei_before4.InitVars
            End If
        End If
        Me.tablezennentaihi = CType(MyBase.Tables("zennentaihi"),zennentaihiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablezennentaihi) Is Nothing) Then
                Me.tablezennentaihi.InitVars
            End If
        End If
        ' The last of the twelve name lookups. The order of the lookups does not matter, because
        ' each one is independent.
        Me.tablekenbetu = CType(MyBase.Tables("kenbetu"),kenbetuDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekenbetu) Is Nothing) Then
                Me.tablekenbetu.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' Sets the dataset name, prefix, namespace and constraint enforcement, then adds twelve
        ' new typed tables. The order in which they are added decides their index in
        ' MyBase.Tables.
        Me.DataSetName = "Ds_syukei"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Ds_syukei.xsd"
        ' With EnforceConstraints on, constraint violations throw as rows are changed rather than
        ' being deferred.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuriage_syukei = New uriage_syukeiDataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei)
        Me.tableuriage_syukei_before = New uriage_syukei_beforeDataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei_before)
        Me.tableuriage_syukei1 = New uriage_syukei1DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei1)
        Me.tableuriage_syukei2 = New uriage_syukei2DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei2)
        Me.tableuriage_syukei_before1 = New uriage_syukei_before1DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei_before1)
        Me.tableuriage_syukei_before2 = New uriage_syukei_before2DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei_before2)
        Me.tableuriage_syukei3 = New uriage_syukei3DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei3)
        Me.tableuriage_syukei_before3 = New uriage_syukei_before3DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei_before3)
        Me.tableuriage_syukei4 = New uriage_syukei4DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei4)
        Me.tableuriage_syukei_before4 = New uriage_syukei_before4DataTable()
        MyBase.Tables.Add(Me.tableuriage_syukei_before4)
        Me.tablezennentaihi = New zennentaihiDataTable()
        MyBase.Tables.Add(Me.tablezennentaihi)
        Me.tablekenbetu = New kenbetuDataTable()
        MyBase.Tables.Add(Me.tablekenbetu)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei_before() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei_before1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei_before2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei_before3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuriage_syukei_before4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializezennentaihi() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializekenbetu() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only Remove triggers a refresh. For example, removing the "kenbetu" table from Tables
        ' makes InitVars set tablekenbetu to Nothing, while Add and Refresh actions are ignored.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A new instance is built only to obtain the namespace and the schema text.
        Dim ds As Ds_syukei = New Ds_syukei()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The returned type is a sequence holding a single xs:any in the dataset's namespace. The
        ' real element definitions go into the schema set.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The schema set is searched only by target namespace. A match there still has to be
        ' byte-identical before the add is skipped.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused for each candidate schema, so it is truncated before each
                    ' write.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal lengths are required before any bytes are compared. A longer or
                    ' shorter candidate is rejected without reading.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Both streams advance one byte at a time until the end of s1 or the first
                        ' mismatch. For two 100-byte schemas that differ at byte 40, s1 stops at
                        ' position 40, so the match test below fails.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means that every byte matched, so the schema is
                        ' already in the set and the type is returned without adding it.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every path, including the early return.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no byte-identical schema was found under the namespace, so this schema is
        ' added to the set.
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uriage_syukeiDataTable
        Inherits Global.System.Data.TypedTableBase(Of uriage_syukeiRow)
        
        ''' <summary>
        ''' Sets the table name first, then runs InitClass inside BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uriage_syukei"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' The source table must belong to a DataSet, or table.DataSet is Nothing and this line
            ' throws. The case rule, locale and namespace are copied only when they differ from
            ' the source dataset's values. Otherwise this table takes them from the dataset it is
            ' added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, so two equal cultures count as the same.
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
            ' The base constructor restores the table, and then InitVars is called on it.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column field. Like every column property here, it does no lookup by
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kaisuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkaisu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasoninColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasonin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property
        
    End Class
    
End Class
