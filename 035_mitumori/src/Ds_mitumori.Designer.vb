'''<summary>
'''  Ds_mitumori をラップする厳密に型指定された DataSet。
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Ds_mitumori"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class Ds_mitumori
    Inherits Global.System.Data.DataSet
    
    Private tableMitumorisyo As MitumorisyoDataTable
    
    Private tableSeikyusyo As SeikyusyoDataTable
    
    Private tableNouhinsyo As NouhinsyoDataTable
    
    Private tableTukiJutyuItiran As TukiJutyuItiranDataTable
    
    Private tableTukiSeikyuYotei As TukiSeikyuYoteiDataTable
    
    Private tableTukiNyukinYotei As TukiNyukinYoteiDataTable
    
    Private tableNyukiMeisai As NyukiMeisaiDataTable
    
    Private tablejisseki As jissekiDataTable
    
    Private tableMitumorisyo2 As Mitumorisyo2DataTable
    
    Private tableMinyukinList As MinyukinListDataTable
    
    Private tableNyukinList As NyukinListDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Mitumorisyo")) Is Nothing) Then
                MyBase.Tables.Add(New MitumorisyoDataTable(ds.Tables("Mitumorisyo")))
            End If
            If (Not (ds.Tables("Seikyusyo")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyusyoDataTable(ds.Tables("Seikyusyo")))
            End If
            If (Not (ds.Tables("Nouhinsyo")) Is Nothing) Then
                MyBase.Tables.Add(New NouhinsyoDataTable(ds.Tables("Nouhinsyo")))
            End If
            If (Not (ds.Tables("TukiJutyuItiran")) Is Nothing) Then
                MyBase.Tables.Add(New TukiJutyuItiranDataTable(ds.Tables("TukiJutyuItiran")))
            End If
            If (Not (ds.Tables("TukiSeikyuYotei")) Is Nothing) Then
                MyBase.Tables.Add(New TukiSeikyuYoteiDataTable(ds.Tables("TukiSeikyuYotei")))
            End If
            If (Not (ds.Tables("TukiNyukinYotei")) Is Nothing) Then
                MyBase.Tables.Add(New TukiNyukinYoteiDataTable(ds.Tables("TukiNyukinYotei")))
            End If
            If (Not (ds.Tables("NyukiMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New NyukiMeisaiDataTable(ds.Tables("NyukiMeisai")))
            End If
            If (Not (ds.Tables("jisseki")) Is Nothing) Then
                MyBase.Tables.Add(New jissekiDataTable(ds.Tables("jisseki")))
            End If
            If (Not (ds.Tables("Mitumorisyo2")) Is Nothing) Then
                MyBase.Tables.Add(New Mitumorisyo2DataTable(ds.Tables("Mitumorisyo2")))
            End If
            If (Not (ds.Tables("MinyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New MinyukinListDataTable(ds.Tables("MinyukinList")))
            End If
            If (Not (ds.Tables("NyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinListDataTable(ds.Tables("NyukinList")))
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
    Public ReadOnly Property Mitumorisyo() As MitumorisyoDataTable
        Get
            Return Me.tableMitumorisyo
        End Get
    End Property
    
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
    Public ReadOnly Property Nouhinsyo() As NouhinsyoDataTable
        Get
            Return Me.tableNouhinsyo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TukiJutyuItiran() As TukiJutyuItiranDataTable
        Get
            Return Me.tableTukiJutyuItiran
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TukiSeikyuYotei() As TukiSeikyuYoteiDataTable
        Get
            Return Me.tableTukiSeikyuYotei
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TukiNyukinYotei() As TukiNyukinYoteiDataTable
        Get
            Return Me.tableTukiNyukinYotei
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
    Public ReadOnly Property jisseki() As jissekiDataTable
        Get
            Return Me.tablejisseki
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Mitumorisyo2() As Mitumorisyo2DataTable
        Get
            Return Me.tableMitumorisyo2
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
    Public ReadOnly Property NyukinList() As NyukinListDataTable
        Get
            Return Me.tableNyukinList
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
        Dim cln As Ds_mitumori = CType(MyBase.Clone,Ds_mitumori)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Mitumorisyo")) Is Nothing) Then
                MyBase.Tables.Add(New MitumorisyoDataTable(ds.Tables("Mitumorisyo")))
            End If
            If (Not (ds.Tables("Seikyusyo")) Is Nothing) Then
                MyBase.Tables.Add(New SeikyusyoDataTable(ds.Tables("Seikyusyo")))
            End If
            If (Not (ds.Tables("Nouhinsyo")) Is Nothing) Then
                MyBase.Tables.Add(New NouhinsyoDataTable(ds.Tables("Nouhinsyo")))
            End If
            If (Not (ds.Tables("TukiJutyuItiran")) Is Nothing) Then
                MyBase.Tables.Add(New TukiJutyuItiranDataTable(ds.Tables("TukiJutyuItiran")))
            End If
            If (Not (ds.Tables("TukiSeikyuYotei")) Is Nothing) Then
                MyBase.Tables.Add(New TukiSeikyuYoteiDataTable(ds.Tables("TukiSeikyuYotei")))
            End If
            If (Not (ds.Tables("TukiNyukinYotei")) Is Nothing) Then
                MyBase.Tables.Add(New TukiNyukinYoteiDataTable(ds.Tables("TukiNyukinYotei")))
            End If
            If (Not (ds.Tables("NyukiMeisai")) Is Nothing) Then
                MyBase.Tables.Add(New NyukiMeisaiDataTable(ds.Tables("NyukiMeisai")))
            End If
            If (Not (ds.Tables("jisseki")) Is Nothing) Then
                MyBase.Tables.Add(New jissekiDataTable(ds.Tables("jisseki")))
            End If
            If (Not (ds.Tables("Mitumorisyo2")) Is Nothing) Then
                MyBase.Tables.Add(New Mitumorisyo2DataTable(ds.Tables("Mitumorisyo2")))
            End If
            If (Not (ds.Tables("MinyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New MinyukinListDataTable(ds.Tables("MinyukinList")))
            End If
            If (Not (ds.Tables("NyukinList")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinListDataTable(ds.Tables("NyukinList")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
        Me.tableMitumorisyo = CType(MyBase.Tables("Mitumorisyo"),MitumorisyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMitumorisyo) Is Nothing) Then
                Me.tableMitumorisyo.InitVars
            End If
        End If
        Me.tableSeikyusyo = CType(MyBase.Tables("Seikyusyo"),SeikyusyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSeikyusyo) Is Nothing) Then
                Me.tableSeikyusyo.InitVars
            End If
        End If
        Me.tableNouhinsyo = CType(MyBase.Tables("Nouhinsyo"),NouhinsyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNouhinsyo) Is Nothing) Then
                Me.tableNouhinsyo.InitVars
            End If
        End If
        Me.tableTukiJutyuItiran = CType(MyBase.Tables("TukiJutyuItiran"),TukiJutyuItiranDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTukiJutyuItiran) Is Nothing) Then
                Me.tableTukiJutyuItiran.InitVars
            End If
        End If
        Me.tableTukiSeikyuYotei = CType(MyBase.Tables("TukiSeikyuYotei"),TukiSeikyuYoteiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTukiSeikyuYotei) Is Nothing) Then
                Me.tableTukiSeikyuYotei.InitVars
            End If
        End If
        Me.tableTukiNyukinYotei = CType(MyBase.Tables("TukiNyukinYotei"),TukiNyukinYoteiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTukiNyukinYotei) Is Nothing) Then
                Me.tableTukiNyukinYotei.InitVars
            End If
        End If
        Me.tableNyukiMeisai = CType(MyBase.Tables("NyukiMeisai"),NyukiMeisaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukiMeisai) Is Nothing) Then
                Me.tableNyukiMeisai.InitVars
            End If
        End If
        Me.tablejisseki = CType(MyBase.Tables("jisseki"),jissekiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablejisseki) Is Nothing) Then
                Me.tablejisseki.InitVars
            End If
        End If
        Me.tableMitumorisyo2 = CType(MyBase.Tables("Mitumorisyo2"),Mitumorisyo2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableMitumorisyo2) Is Nothing) Then
                Me.tableMitumorisyo2.InitVars
            End If
        End If
        Me.tableMinyukinList = CType(MyBase.Tables("MinyukinList"),MinyukinListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMinyukinList) Is Nothing) Then
                Me.tableMinyukinList.InitVars
            End If
        End If
        Me.tableNyukinList = CType(MyBase.Tables("NyukinList"),NyukinListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukinList) Is Nothing) Then
                Me.tableNyukinList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "Ds_mitumori"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Ds_mitumori.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableMitumorisyo = New MitumorisyoDataTable()
        MyBase.Tables.Add(Me.tableMitumorisyo)
        Me.tableSeikyusyo = New SeikyusyoDataTable()
        MyBase.Tables.Add(Me.tableSeikyusyo)
        Me.tableNouhinsyo = New NouhinsyoDataTable()
        MyBase.Tables.Add(Me.tableNouhinsyo)
        Me.tableTukiJutyuItiran = New TukiJutyuItiranDataTable()
        MyBase.Tables.Add(Me.tableTukiJutyuItiran)
        Me.tableTukiSeikyuYotei = New TukiSeikyuYoteiDataTable()
        MyBase.Tables.Add(Me.tableTukiSeikyuYotei)
        Me.tableTukiNyukinYotei = New TukiNyukinYoteiDataTable()
        MyBase.Tables.Add(Me.tableTukiNyukinYotei)
        Me.tableNyukiMeisai = New NyukiMeisaiDataTable()
        MyBase.Tables.Add(Me.tableNyukiMeisai)
        Me.tablejisseki = New jissekiDataTable()
        MyBase.Tables.Add(Me.tablejisseki)
        Me.tableMitumorisyo2 = New Mitumorisyo2DataTable()
        MyBase.Tables.Add(Me.tableMitumorisyo2)
        Me.tableMinyukinList = New MinyukinListDataTable()
        MyBase.Tables.Add(Me.tableMinyukinList)
        Me.tableNyukinList = New NyukinListDataTable()
        MyBase.Tables.Add(Me.tableNyukinList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMitumorisyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSeikyusyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNouhinsyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTukiJutyuItiran() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTukiSeikyuYotei() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTukiNyukinYotei() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNyukiMeisai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializejisseki() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMitumorisyo2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMinyukinList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNyukinList() As Boolean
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
        Dim ds As Ds_mitumori = New Ds_mitumori()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MitumorisyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of MitumorisyoRow)
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columndaihyo_name As Global.System.Data.DataColumn
        
        Private columncompany_zip As Global.System.Data.DataColumn
        
        Private columncompany_add1 As Global.System.Data.DataColumn
        
        Private columncompany_add2 As Global.System.Data.DataColumn
        
        Private columncompany_tel As Global.System.Data.DataColumn
        
        Private columncompany_fax As Global.System.Data.DataColumn
        
        Private columnmitumori_no As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columnkenmei As Global.System.Data.DataColumn
        
        Private columnteisyutu_dt As Global.System.Data.DataColumn
        
        Private columnbiko1 As Global.System.Data.DataColumn
        
        Private columnbiko2 As Global.System.Data.DataColumn
        
        Private columnbiko3 As Global.System.Data.DataColumn
        
        Private columntax As Global.System.Data.DataColumn
        
        Private columnkoumoku As Global.System.Data.DataColumn
        
        Private columnsyohin_name As Global.System.Data.DataColumn
        
        Private columnsuryo As Global.System.Data.DataColumn
        
        Private columntani As Global.System.Data.DataColumn
        
        Private columntanka As Global.System.Data.DataColumn
        
        Private columnamount As Global.System.Data.DataColumn
        
        Private columnyukoukigen As Global.System.Data.DataColumn
        
        Private columnukewatasi As Global.System.Data.DataColumn
        
        Private columnnouki As Global.System.Data.DataColumn
        
        Private columnsiharaijouken As Global.System.Data.DataColumn
        
        Private columntax_kbn As Global.System.Data.DataColumn
        
        Private columntax_rate As Global.System.Data.DataColumn
        
        Private columnnyukin_name As Global.System.Data.DataColumn
        
        Private columnkeisyo As Global.System.Data.DataColumn
        
        Private columncustomer_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Mitumorisyo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MitumorisyoRowChanging As MitumorisyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MitumorisyoRowChanged As MitumorisyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MitumorisyoRowDeleting As MitumorisyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MitumorisyoRowDeleted As MitumorisyoRowChangeEventHandler
        
    End Class
    
End Class
