Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsSeikyu"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsSeikyu
    Inherits Global.System.Data.DataSet
    
    Private tableSeikyusyo As SeikyusyoDataTable
    
    Private tableSeikyuMeisaiItiran As SeikyuMeisaiItiranDataTable
    
    Private tableNyukinGokei As NyukinGokeiDataTable
    
    Private tableNyukinGokeiMonth As NyukinGokeiMonthDataTable
    
    Private tableTuisekiItiran As TuisekiItiranDataTable
    
    Private tableNyukiMeisai As NyukiMeisaiDataTable
    
    Private tableSeikyuItiran As SeikyuItiranDataTable
    
    Private tableMinyukinList As MinyukinListDataTable
    
    Private tableSeikyuList As SeikyuListDataTable
    
    Private tableNyukinList As NyukinListDataTable
    
    Private tableinkan As inkanDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Seikyusyo")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyusyoDataTable(ds.Tables("Seikyusyo")))
            End If
            If (Not (ds.Tables("SeikyuMeisaiItiran")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyuMeisaiItiranDataTable(ds.Tables("SeikyuMeisaiItiran")))
            End If
            If (Not (ds.Tables("NyukinGokei")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinGokeiDataTable(ds.Tables("NyukinGokei")))
            End If
            If (Not (ds.Tables("NyukinGokeiMonth")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinGokeiMonthDataTable(ds.Tables("NyukinGokeiMonth")))
            End If
            If (Not (ds.Tables("TuisekiItiran")) Is Nothing) Then
                MyBase.Tables.Add(New TuisekiItiranDataTable(ds.Tables("TuisekiItiran")))
            End If
            If (Not (ds.Tables("NyukiMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New NyukiMeisaiDataTable(ds.Tables("NyukiMeisai")))
            End If
            If (Not (ds.Tables("SeikyuItiran")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyuItiranDataTable(ds.Tables("SeikyuItiran")))
            End If
            If (Not (ds.Tables("MinyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New MinyukinListDataTable(ds.Tables("MinyukinList")))
            End If
            If (Not (ds.Tables("SeikyuList")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyuListDataTable(ds.Tables("SeikyuList")))
            End If
            If (Not (ds.Tables("NyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinListDataTable(ds.Tables("NyukinList")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Seikyusyo() As SeikyusyoDataTable
        Get
            Return Me.tableSeikyusyo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SeikyuMeisaiItiran() As SeikyuMeisaiItiranDataTable
        Get
            Return Me.tableSeikyuMeisaiItiran
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NyukinGokei() As NyukinGokeiDataTable
        Get
            Return Me.tableNyukinGokei
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NyukinGokeiMonth() As NyukinGokeiMonthDataTable
        Get
            Return Me.tableNyukinGokeiMonth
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
    Public ReadOnly Property NyukiMeisai() As NyukiMeisaiDataTable
        Get
            Return Me.tableNyukiMeisai
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SeikyuItiran() As SeikyuItiranDataTable
        Get
            Return Me.tableSeikyuItiran
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MinyukinList() As MinyukinListDataTable
        Get
            Return Me.tableMinyukinList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SeikyuList() As SeikyuListDataTable
        Get
            Return Me.tableSeikyuList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NyukinList() As NyukinListDataTable
        Get
            Return Me.tableNyukinList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property inkan() As inkanDataTable
        Get
            Return Me.tableinkan
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsSeikyu = CType(MyBase.Clone,DsSeikyu)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("Seikyusyo")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyusyoDataTable(ds.Tables("Seikyusyo")))
            End If
            If (Not (ds.Tables("SeikyuMeisaiItiran")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyuMeisaiItiranDataTable(ds.Tables("SeikyuMeisaiItiran")))
            End If
            If (Not (ds.Tables("NyukinGokei")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinGokeiDataTable(ds.Tables("NyukinGokei")))
            End If
            If (Not (ds.Tables("NyukinGokeiMonth")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinGokeiMonthDataTable(ds.Tables("NyukinGokeiMonth")))
            End If
            If (Not (ds.Tables("TuisekiItiran")) Is Nothing) Then
                MyBase.Tables.Add(New TuisekiItiranDataTable(ds.Tables("TuisekiItiran")))
            End If
            If (Not (ds.Tables("NyukiMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New NyukiMeisaiDataTable(ds.Tables("NyukiMeisai")))
            End If
            If (Not (ds.Tables("SeikyuItiran")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyuItiranDataTable(ds.Tables("SeikyuItiran")))
            End If
            If (Not (ds.Tables("MinyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New MinyukinListDataTable(ds.Tables("MinyukinList")))
            End If
            If (Not (ds.Tables("SeikyuList")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyuListDataTable(ds.Tables("SeikyuList")))
            End If
            If (Not (ds.Tables("NyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinListDataTable(ds.Tables("NyukinList")))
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
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableSeikyusyo = CType(MyBase.Tables("Seikyusyo"),SeikyusyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSeikyusyo) Is Nothing) Then
                Me.tableSeikyusyo.InitVars
            End If
        End If
        Me.tableSeikyuMeisaiItiran = CType(MyBase.Tables("SeikyuMeisaiItiran"),SeikyuMeisaiItiranDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSeikyuMeisaiItiran) Is Nothing) Then
                Me.tableSeikyuMeisaiItiran.InitVars
            End If
        End If
        Me.tableNyukinGokei = CType(MyBase.Tables("NyukinGokei"),NyukinGokeiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukinGokei) Is Nothing) Then
                Me.tableNyukinGokei.InitVars
            End If
        End If
        Me.tableNyukinGokeiMonth = CType(MyBase.Tables("NyukinGokeiMonth"),NyukinGokeiMonthDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukinGokeiMonth) Is Nothing) Then
                Me.tableNyukinGokeiMonth.InitVars
            End If
        End If
        Me.tableTuisekiItiran = CType(MyBase.Tables("TuisekiItiran"),TuisekiItiranDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTuisekiItiran) Is Nothing) Then
                Me.tableTuisekiItiran.InitVars
            End If
        End If
        Me.tableNyukiMeisai = CType(MyBase.Tables("NyukiMeisai"),NyukiMeisaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukiMeisai) Is Nothing) Then
                Me.tableNyukiMeisai.InitVars
            End If
        End If
        Me.tableSeikyuItiran = CType(MyBase.Tables("SeikyuItiran"),SeikyuItiranDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSeikyuItiran) Is Nothing) Then
                Me.tableSeikyuItiran.InitVars
            End If
        End If
        Me.tableMinyukinList = CType(MyBase.Tables("MinyukinList"),MinyukinListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinyukinList) Is Nothing) Then
                Me.tableMinyukinList.InitVars
            End If
        End If
        Me.tableSeikyuList = CType(MyBase.Tables("SeikyuList"),SeikyuListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSeikyuList) Is Nothing) Then
                Me.tableSeikyuList.InitVars
            End If
        End If
        Me.tableNyukinList = CType(MyBase.Tables("NyukinList"),NyukinListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukinList) Is Nothing) Then
                Me.tableNyukinList.InitVars
            End If
        End If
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
        Me.DataSetName = "DsSeikyu"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsSeikyu.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSeikyusyo = New SeikyusyoDataTable
        MyBase.Tables.Add(Me.tableSeikyusyo)
        Me.tableSeikyuMeisaiItiran = New SeikyuMeisaiItiranDataTable
        MyBase.Tables.Add(Me.tableSeikyuMeisaiItiran)
        Me.tableNyukinGokei = New NyukinGokeiDataTable
        MyBase.Tables.Add(Me.tableNyukinGokei)
        Me.tableNyukinGokeiMonth = New NyukinGokeiMonthDataTable
        MyBase.Tables.Add(Me.tableNyukinGokeiMonth)
        Me.tableTuisekiItiran = New TuisekiItiranDataTable
        MyBase.Tables.Add(Me.tableTuisekiItiran)
        Me.tableNyukiMeisai = New NyukiMeisaiDataTable
        MyBase.Tables.Add(Me.tableNyukiMeisai)
        Me.tableSeikyuItiran = New SeikyuItiranDataTable
        MyBase.Tables.Add(Me.tableSeikyuItiran)
        Me.tableMinyukinList = New MinyukinListDataTable
        MyBase.Tables.Add(Me.tableMinyukinList)
        Me.tableSeikyuList = New SeikyuListDataTable
        MyBase.Tables.Add(Me.tableSeikyuList)
        Me.tableNyukinList = New NyukinListDataTable
        MyBase.Tables.Add(Me.tableNyukinList)
        Me.tableinkan = New inkanDataTable
        MyBase.Tables.Add(Me.tableinkan)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSeikyusyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSeikyuMeisaiItiran() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNyukinGokei() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNyukinGokeiMonth() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTuisekiItiran() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNyukiMeisai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSeikyuItiran() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMinyukinList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSeikyuList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNyukinList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeinkan() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsSeikyu = New DsSeikyu
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
