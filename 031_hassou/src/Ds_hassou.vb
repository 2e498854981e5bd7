' Holds ten named tables in one strongly typed DataSet, keeping each table both in the base Tables
' collection and in a private field that its read-only property returns. The parameterless
' constructor builds empty tables through InitClass. The serialization constructor,
' ReadXmlSerializable and Clone instead get their tables from the base class or from parsed XML,
' then call InitVars, which re-reads every field from Tables by name. SchemaChanged repeats that
' re-read whenever a table or relation is removed, so fields and collection stay in step.
' GetTypedDataSetSchema gives XmlSerializer a schema for the whole set, and the nested
' NohinsyoDataTable supplies typed table construction and row events.
Option Strict Off
Option Explicit On

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Ds_hassou"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed reference to the table named "Nohinsyo" in MyBase.Tables. InitClass creates it and
    ''' InitVars re-reads it by name, so it becomes Nothing when a deserialized schema has no such
    ''' table or the table has been removed.
    ''' </summary>
    Private tableNohinsyo As NohinsyoDataTable
    
    ''' <summary>
    ''' Same pairing as tableNohinsyo, keyed by the table name "NohinMeisai"; the NohinMeisai
    ''' property returns it as is.
    ''' </summary>
    Private tableNohinMeisai As NohinMeisaiDataTable
    
    ''' <summary>
    ''' Keyed by "HassouCheckList" and kept in step with MyBase.Tables by InitVars.
    ''' </summary>
    Private tableHassouCheckList As HassouCheckListDataTable
    
    ''' <summary>
    ''' Keyed by "entryCheckList"; the lower-case start matches the name string InitVars looks up,
    ''' so the two must change together.
    ''' </summary>
    Private tableentryCheckList As entryCheckListDataTable
    
    ''' <summary>
    ''' Keyed by "IraiList"; Nothing whenever Tables holds no table of that name at the last
    ''' InitVars.
    ''' </summary>
    Private tableIraiList As IraiListDataTable
    
    ''' <summary>
    ''' Keyed by "HassouJokyo"; it is a separate table from HassouJokyoMeisai and is looked up under
    ''' its own name.
    ''' </summary>
    Private tableHassouJokyo As HassouJokyoDataTable
    
    ''' <summary>
    ''' Keyed by "UketukeList".
    ''' </summary>
    Private tableUketukeList As UketukeListDataTable
    
    ''' <summary>
    ''' Keyed by "TuisekiItiran".
    ''' </summary>
    Private tableTuisekiItiran As TuisekiItiranDataTable
    
    ''' <summary>
    ''' Keyed by "HassouJokyoMeisai".
    ''' </summary>
    Private tableHassouJokyoMeisai As HassouJokyoMeisaiDataTable
    
    ''' <summary>
    ''' Keyed by "inkan"; like the other fields it is only re-read on removals, not on additions.
    ''' </summary>
    Private tableinkan As inkanDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode. It starts at IncludeSchema,
    ''' InitClass sets it to the same value again, and Clone copies it explicitly onto the new
    ''' instance; the setter accepts any enum value without checks.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass so the ten tables are added as one
        ' initialization. The SchemaChanged handler is attached only afterwards, so the ten Add
        ' notifications from InitClass never reach it; SchemaChanged would ignore them anyway,
        ' since it reacts only to Remove.
        Me.BeginInit
        Me.InitClass
        ' One handler instance serves both Tables and Relations, so removing either a table or a
        ' relation triggers InitVars.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False for ConstructSchema leaves building the schema from an XML payload to the
        ' code below instead of the base constructor.
        MyBase.New(info, context, false)
        ' For a binary payload the base class has already restored the tables, so only the fields
        ' are re-bound. InitVars(False) skips the per-table InitVars calls, and the method returns
        ' before reading the XmlSchema entry.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as a string under the key "XmlSchema"; GetValue throws if that entry
        ' is absent.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The schema is first parsed into a plain DataSet so each table can be re-created as
            ' its typed class. A table name missing from the schema is simply skipped, which later
            ' leaves the matching field Nothing.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Nohinsyo")) Is Nothing) Then
                ' The typed copy constructor takes over only table-level settings such as name,
                ' prefix and locale; the columns arrive through the Merge below.
                MyBase.Tables.Add(New NohinsyoDataTable(ds.Tables("Nohinsyo")))
            End If
            If (Not (ds.Tables("NohinMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New NohinMeisaiDataTable(ds.Tables("NohinMeisai")))
            End If
            If (Not (ds.Tables("HassouCheckList")) Is Nothing) Then
                MyBase.Tables.Add(New HassouCheckListDataTable(ds.Tables("HassouCheckList")))
            End If
            If (Not (ds.Tables("entryCheckList")) Is Nothing) Then
                MyBase.Tables.Add(New entryCheckListDataTable(ds.Tables("entryCheckList")))
            End If
            If (Not (ds.Tables("IraiList")) Is Nothing) Then
                MyBase.Tables.Add(New IraiListDataTable(ds.Tables("IraiList")))
            End If
            If (Not (ds.Tables("HassouJokyo")) Is Nothing) Then
                MyBase.Tables.Add(New HassouJokyoDataTable(ds.Tables("HassouJokyo")))
            End If
            If (Not (ds.Tables("UketukeList")) Is Nothing) Then
                MyBase.Tables.Add(New UketukeListDataTable(ds.Tables("UketukeList")))
            End If
            If (Not (ds.Tables("TuisekiItiran")) Is Nothing) Then
                MyBase.Tables.Add(New TuisekiItiranDataTable(ds.Tables("TuisekiItiran")))
            End If
            If (Not (ds.Tables("HassouJokyoMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New HassouJokyoMeisaiDataTable(ds.Tables("HassouJokyoMeisai")))
            End If
            If (Not (ds.Tables("inkan")) Is Nothing) Then
                MyBase.Tables.Add(New inkanDataTable(ds.Tables("inkan")))
            End If
            ' Set-level properties are copied before Merge, so the merged schema lands in a set
            ' that already has the incoming name, namespace, locale, case sensitivity and
            ' constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add gives the typed tables
            ' every column, constraint and relation they lack. InitVars then binds the fields and
            ' calls each present table's InitVars.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Any other mode reads the schema string straight into this instance instead of
            ' building typed tables from a temporary DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data stored in info into the tables set up above; both schema branches
        ' reach this call.
        Me.GetSerializationData(info, context)
        ' Attached last, after the schema is complete, in the same way as in the parameterless
        ' constructor.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Nohinsyo() As NohinsyoDataTable
        Get
            ' Returns the cached field rather than searching Tables. The result is therefore
            ' Nothing until InitClass or InitVars has set it, and again after the table has been
            ' removed.
            Return Me.tableNohinsyo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NohinMeisai() As NohinMeisaiDataTable
        Get
            ' Same cached-field read as Nohinsyo; callers must allow for Nothing after a
            ' deserialization whose schema lacked "NohinMeisai".
            Return Me.tableNohinMeisai
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HassouCheckList() As HassouCheckListDataTable
        Get
            Return Me.tableHassouCheckList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property entryCheckList() As entryCheckListDataTable
        Get
            Return Me.tableentryCheckList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IraiList() As IraiListDataTable
        Get
            Return Me.tableIraiList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HassouJokyo() As HassouJokyoDataTable
        Get
            ' Callers should not assume this returns the same object as before a removal, because
            ' SchemaChanged re-runs InitVars and replaces the field.
            Return Me.tableHassouJokyo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UketukeList() As UketukeListDataTable
        Get
            Return Me.tableUketukeList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TuisekiItiran() As TuisekiItiranDataTable
        Get
            Return Me.tableTuisekiItiran
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HassouJokyoMeisai() As HassouJokyoMeisaiDataTable
        Get
            Return Me.tableHassouJokyoMeisai
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property inkan() As inkanDataTable
        Get
            ' Returns Nothing after Tables.Remove on the "inkan" table, because SchemaChanged
            ' re-runs InitVars and the name lookup then finds nothing.
            Return Me.tableinkan
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' The override keeps the value in _schemaSerializationMode, which is where Clone reads
            ' it from when copying.
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadows the base member only to change its designer serialization visibility. It
            ' returns the same collection, so changes made through it are seen by InitVars and
            ' SchemaChanged.
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' Forwards to the base collection; removals through it raise the CollectionChanged
            ' event that SchemaChanged listens to.
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        ' The base DataSet calls this hook when it needs this type's schema built, and it repeats
        ' the parameterless constructor's table setup.
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' MyBase.Clone creates an instance of this type and copies the schema into it. InitVars
        ' then re-binds the clone's fields, by name, to the tables that ended up in its
        ' collection. The mode is copied by hand because it lives in a private field.
        Dim cln As Ds_hassou = CType(MyBase.Clone,Ds_hassou)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps designer serialization from writing out Tables; InitClass
        ' recreates the typed tables instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same for Relations: returning False keeps their content out of designer serialization.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Called when the set is read through XmlSerializer. The mode is decided from the reader's
        ' content. With IncludeSchema, the current tables are discarded and rebuilt from the XML
        ' in the same way as in the serialization constructor.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the set so the typed tables below are not added next to the ones
            ' InitClass made; adding a second table with the same name would throw.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml reads both the inline schema and the rows into the plain DataSet, so the
            ' later Merge brings data as well as columns.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Nohinsyo")) Is Nothing) Then
                MyBase.Tables.Add(New NohinsyoDataTable(ds.Tables("Nohinsyo")))
            End If
            If (Not (ds.Tables("NohinMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New NohinMeisaiDataTable(ds.Tables("NohinMeisai")))
            End If
            If (Not (ds.Tables("HassouCheckList")) Is Nothing) Then
                MyBase.Tables.Add(New HassouCheckListDataTable(ds.Tables("HassouCheckList")))
            End If
            If (Not (ds.Tables("entryCheckList")) Is Nothing) Then
                MyBase.Tables.Add(New entryCheckListDataTable(ds.Tables("entryCheckList")))
            End If
            If (Not (ds.Tables("IraiList")) Is Nothing) Then
                MyBase.Tables.Add(New IraiListDataTable(ds.Tables("IraiList")))
            End If
            If (Not (ds.Tables("HassouJokyo")) Is Nothing) Then
                MyBase.Tables.Add(New HassouJokyoDataTable(ds.Tables("HassouJokyo")))
            End If
            If (Not (ds.Tables("UketukeList")) Is Nothing) Then
                MyBase.Tables.Add(New UketukeListDataTable(ds.Tables("UketukeList")))
            End If
            If (Not (ds.Tables("TuisekiItiran")) Is Nothing) Then
                MyBase.Tables.Add(New TuisekiItiranDataTable(ds.Tables("TuisekiItiran")))
            End If
            If (Not (ds.Tables("HassouJokyoMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New HassouJokyoMeisaiDataTable(ds.Tables("HassouJokyoMeisai")))
            End If
            If (Not (ds.Tables("inkan")) Is Nothing) Then
                MyBase.Tables.Add(New inkanDataTable(ds.Tables("inkan")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Here ds holds rows as well as schema, so Merge fills the new typed tables with the
            ' incoming data and adds any missing columns and relations.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Other modes read straight into the existing tables. InitVars then re-binds the
            ' fields and calls each table's InitVars.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to memory and parsed back because this override must return an
        ' XmlSchema object, not text.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required. After writing, the position sits at the end, and a reader started
        ' there would see no content.
        stream.Position = 0
        ' Passing Nothing as the validation handler means schema errors are raised as exceptions
        ' rather than reported to a callback.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        ' Overload used after cloning, XML reading and removals; it always asks the tables to
        ' initialise too.
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' MyBase.Tables returns Nothing for an unknown name, and CType of Nothing gives Nothing. A
        ' table with this name that is not a NohinsyoDataTable would throw InvalidCastException
        ' here.
        Me.tableNohinsyo = CType(MyBase.Tables("Nohinsyo"),NohinsyoDataTable)
        ' initTable is False only on the binary path of the serialization constructor; every other
        ' caller goes through InitVars() and passes True.
        If (initTable = true) Then
            If (Not (Me.tableNohinsyo) Is Nothing) Then
                ' The table's own InitVars runs only when the table exists, so a missing table is
                ' left as Nothing without error.
                Me.tableNohinsyo.InitVars
            End If
        End If
        Me.tableNohinMeisai = CType(MyBase.Tables("NohinMeisai"),NohinMeisaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNohinMeisai) Is Nothing) Then
                Me.tableNohinMeisai.InitVars
            End If
        End If
        Me.tableHassouCheckList = CType(MyBase.Tables("HassouCheckList"),HassouCheckListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHassouCheckList) Is Nothing) Then
                Me.tableHassouCheckList.InitVars
            End If
        End If
        Me.tableentryCheckList = CType(MyBase.Tables("entryCheckList"),entryCheckListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableentryCheckList) Is Nothing) Then
                Me.tableentryCheckList.InitVars
            End If
        End If
        Me.tableIraiList = CType(MyBase.Tables("IraiList"),IraiListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIraiList) Is Nothing) Then
                Me.tableIraiList.InitVars
            End If
        End If
        Me.tableHassouJokyo = CType(MyBase.Tables("HassouJokyo"),HassouJokyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHassouJokyo) Is Nothing) Then
                Me.tableHassouJokyo.InitVars
            End If
        End If
        Me.tableUketukeList = CType(MyBase.Tables("UketukeList"),UketukeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUketukeList) Is Nothing) Then
                Me.tableUketukeList.InitVars
            End If
        End If
        Me.tableTuisekiItiran = CType(MyBase.Tables("TuisekiItiran"),TuisekiItiranDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTuisekiItiran) Is Nothing) Then
                Me.tableTuisekiItiran.InitVars
            End If
        End If
        Me.tableHassouJokyoMeisai = CType(MyBase.Tables("HassouJokyoMeisai"),HassouJokyoMeisaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHassouJokyoMeisai) Is Nothing) Then
                Me.tableHassouJokyoMeisai.InitVars
            End If
        End If
        ' Last lookup. The order of these blocks does not matter, because each one reads its own
        ' table independently by name.
        Me.tableinkan = CType(MyBase.Tables("inkan"),inkanDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinkan) Is Nothing) Then
                Me.tableinkan.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        ' Fixed set-level identity. DataSetName matches the XmlRoot name on the class, and
        ' Namespace is the value GetTypedDataSetSchema places on its xs:any element.
        Me.DataSetName = "Ds_hassou"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Ds_hassou.xsd"
        ' Constraints are enforced from the start, so rows that violate any constraint the tables
        ' define raise errors when entered.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each table is stored in its field before it is added, so field and collection refer to
        ' the same object. On a fresh set the add order fixes each table's index in Tables, from
        ' Nohinsyo at 0 to inkan at 9.
        Me.tableNohinsyo = New NohinsyoDataTable()
        MyBase.Tables.Add(Me.tableNohinsyo)
        Me.tableNohinMeisai = New NohinMeisaiDataTable()
        MyBase.Tables.Add(Me.tableNohinMeisai)
        Me.tableHassouCheckList = New HassouCheckListDataTable()
        MyBase.Tables.Add(Me.tableHassouCheckList)
        Me.tableentryCheckList = New entryCheckListDataTable()
        MyBase.Tables.Add(Me.tableentryCheckList)
        Me.tableIraiList = New IraiListDataTable()
        MyBase.Tables.Add(Me.tableIraiList)
        Me.tableHassouJokyo = New HassouJokyoDataTable()
        MyBase.Tables.Add(Me.tableHassouJokyo)
        Me.tableUketukeList = New UketukeListDataTable()
        MyBase.Tables.Add(Me.tableUketukeList)
        Me.tableTuisekiItiran = New TuisekiItiranDataTable()
        MyBase.Tables.Add(Me.tableTuisekiItiran)
        Me.tableHassouJokyoMeisai = New HassouJokyoMeisaiDataTable()
        MyBase.Tables.Add(Me.tableHassouJokyoMeisai)
        Me.tableinkan = New inkanDataTable()
        MyBase.Tables.Add(Me.tableinkan)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNohinsyo() As Boolean
        ' Paired with the Nohinsyo property: returning False keeps designer serialization from
        ' persisting this table's content even though the property is marked Content.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNohinMeisai() As Boolean
        ' Same as ShouldSerializeNohinsyo, for the NohinMeisai property.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeHassouCheckList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeentryCheckList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeIraiList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeHassouJokyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeUketukeList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTuisekiItiran() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeHassouJokyoMeisai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeinkan() As Boolean
        ' Same rule for inkan; all ten per-table checks return False.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals re-bind the fields; additions are ignored. For example, removing "inkan"
        ' from Tables makes the inkan property return Nothing, and adding a new table named
        ' "inkan" afterwards leaves it Nothing until something else calls InitVars.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and schema, so each call runs the full
        ' parameterless constructor.
        Dim ds As Ds_hassou = New Ds_hassou()
        ' The returned type is just a sequence holding one xs:any in this set's namespace; the
        ' real structure is in dsSchema, which is placed in xs.
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' xs may already hold a schema for the same target namespace, for example when several
        ' serialized members use this type, so a matching one is not added again.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 holds this set's schema once; s2 is cleared and refilled for each candidate
                ' in the namespace.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different length cannot match, so the byte loop runs only when
                    ' the lengths agree.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads the two streams in lockstep and stops at the first pair of bytes
                        ' that differ or at the end of s1.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 is taken as a match: the schema is treated as
                        ' already present, and type is returned without adding anything.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no candidate counted as equal or none existed; the schema is registered
        ' before the same type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class NohinsyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of NohinsyoRow)
        
        ''' <summary>
        ''' Private DataColumn references, one for each column of this table. Because they are
        ''' private to the nested class, they cannot be reached from Ds_hassou or other callers.
        ''' </summary>
        Private columnunion_no As Global.System.Data.DataColumn
        
        Private columnpagenum As Global.System.Data.DataColumn
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columnCustomer_name2 As Global.System.Data.DataColumn
        
        Private columnCustomer_add1 As Global.System.Data.DataColumn
        
        Private columnCustomer_add2 As Global.System.Data.DataColumn
        
        Private columnCustomer_add3 As Global.System.Data.DataColumn
        
        Private columnCustomer_zip As Global.System.Data.DataColumn
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columnCustomer_tel As Global.System.Data.DataColumn
        
        Private columnCustomer_nyukin As Global.System.Data.DataColumn
        
        Private columnCustomer_hurikomi As Global.System.Data.DataColumn
        
        Private columnNyukin_Status As Global.System.Data.DataColumn
        
        Private columntodoke_id As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columntodoke_add1 As Global.System.Data.DataColumn
        
        Private columntodoke_add3 As Global.System.Data.DataColumn
        
        Private columnSyohin_name As Global.System.Data.DataColumn
        
        Private columnamount As Global.System.Data.DataColumn
        
        Private columnkibo_hi As Global.System.Data.DataColumn
        
        Private columndenname As Global.System.Data.DataColumn
        
        Private columnnosiprn As Global.System.Data.DataColumn
        
        Private columnnosi As Global.System.Data.DataColumn
        
        Private columnnoshi_name As Global.System.Data.DataColumn
        
        Private columnrow_no As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnflg As Global.System.Data.DataColumn
        
        Private columnhaitatsu_kibo_dt As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columncompany_zip As Global.System.Data.DataColumn
        
        Private columncompany_add1 As Global.System.Data.DataColumn
        
        Private columncompany_add2 As Global.System.Data.DataColumn
        
        Private columncompany_tel As Global.System.Data.DataColumn
        
        Private columncompany_fax As Global.System.Data.DataColumn
        
        Private columndaihyo_name As Global.System.Data.DataColumn
        
        Private columnkbn As Global.System.Data.DataColumn
        
        Private columnSyohin_su1 As Global.System.Data.DataColumn
        
        Private columnTANKA As Global.System.Data.DataColumn
        
        Private columnSoryo As Global.System.Data.DataColumn
        
        Private columnCustomer_keisyo As Global.System.Data.DataColumn
        
        Private columntodoke_add2 As Global.System.Data.DataColumn
        
        Private columnnarabi As Global.System.Data.DataColumn
        
        Private columntodoke_keisyo As Global.System.Data.DataColumn
        
        Private columnnyukin_name As Global.System.Data.DataColumn
        
        Private columnnyukin_kakutei_flg As Global.System.Data.DataColumn
        
        Private columncompany_email As Global.System.Data.DataColumn
        
        Private columnbiko1 As Global.System.Data.DataColumn
        
        Private columnbiko2 As Global.System.Data.DataColumn
        
        Private columnbiko3 As Global.System.Data.DataColumn
        
        Private columntax As Global.System.Data.DataColumn
        
        Private columnbiko4 As Global.System.Data.DataColumn
        
        Private columnirai_lenB As Global.System.Data.DataColumn
        
        Private columntodoke_lenB As Global.System.Data.DataColumn
        
        Private columnsyohin_lenB As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' TableName is set first and must stay "Nohinsyo", because InitVars in Ds_hassou finds
            ' this table only by that exact name.
            Me.TableName = "Nohinsyo"
            ' BeginInit and EndInit bracket InitClass, in the same way as the DataSet constructor.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' Takes over the source table's name, so the typed table is found under the same key
            ' by InitVars.
            Me.TableName = table.TableName
            ' Reads table.DataSet, so the source table must belong to a DataSet; both callers pass
            ' tables from a freshly parsed DataSet. CaseSensitive is copied only when the table
            ' overrides its set's value; otherwise the typed table keeps inheriting from the set
            ' it is added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name. For example, a table locale of "ja-JP" in a set using
            ' "en-US" is copied, while equal names leave the locale inherited.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' Namespace follows the same rule: it is copied only when it differs from the source
            ' set's namespace.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally; no columns, constraints or
            ' rows are copied here.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' All four row events share the NohinsyoRowChangeEventHandler delegate type, so one
        ''' handler method can subscribe to any of them.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event NohinsyoRowChanging As NohinsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event NohinsyoRowChanged As NohinsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event NohinsyoRowDeleting As NohinsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event NohinsyoRowDeleted As NohinsyoRowChangeEventHandler
        
    End Class
    
End Class
