Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Takuhai2008DataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Private tableBuy As BuyDataTable
    
    Private tableBuy_detail As Buy_detailDataTable
    
    Private tableCombination As CombinationDataTable
    
    Private tableCustomer As CustomerDataTable
    
    Private tableDenType As DenTypeDataTable
    
    Private tablem_company As m_companyDataTable
    
    Private tablem_ctrl As m_ctrlDataTable
    
    Private tablem_cust_bunrui As m_cust_bunruiDataTable
    
    Private tablem_hinsyu As m_hinsyuDataTable
    
    Private tablem_kaikyu As m_kaikyuDataTable
    
    Private tablem_keitai As m_keitaiDataTable
    
    Private tablem_ken_soryo As m_ken_soryoDataTable
    
    Private tablem_ken_soryo_temp As m_ken_soryo_tempDataTable
    
    Private tablem_noshi As m_noshiDataTable
    
    Private tablem_soryo As m_soryoDataTable
    
    Private tablem_syohin As m_syohinDataTable
    
    Private tablem_tamasu As m_tamasuDataTable
    
    Private tablem_tekiyo As m_tekiyoDataTable
    
    Private tableNyukin As NyukinDataTable
    
    Private tablePrint_status As Print_statusDataTable
    
    Private tablet_seikyu As t_seikyuDataTable
    
    Private tablet_taiou_naiyo As t_taiou_naiyoDataTable
    
    Private tablet_task As t_taskDataTable
    
    Private relationFK_Buy_m_company As Global.System.Data.DataRelation
    
    Private relationFK_Buy_Nyukin As Global.System.Data.DataRelation
    
    Private relationFK_Buy_detail_Buy As Global.System.Data.DataRelation
    
    Private relationFK_Combination_m_company As Global.System.Data.DataRelation
    
    Private relationFK_Customer_m_company As Global.System.Data.DataRelation
    
    Private relationFK_Customer_Nyukin As Global.System.Data.DataRelation
    
    Private relationFK_DenType_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_ctrl_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_hinsyu_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_kaikyu_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_keitai_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_noshi_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_syohin_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_tamasu_m_company As Global.System.Data.DataRelation
    
    Private relationFK_m_tekiyo_m_company As Global.System.Data.DataRelation
    
    Private relationFK_Print_status_Buy_detail As Global.System.Data.DataRelation
    
    Private relationFK_t_task_m_company As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("Buy")) Is Nothing) Then
                MyBase.Tables.Add(New BuyDataTable(ds.Tables("Buy")))
            End If
            If (Not (ds.Tables("Buy_detail")) Is Nothing) Then
                MyBase.Tables.Add(New Buy_detailDataTable(ds.Tables("Buy_detail")))
            End If
            If (Not (ds.Tables("Combination")) Is Nothing) Then
                MyBase.Tables.Add(New CombinationDataTable(ds.Tables("Combination")))
            End If
            If (Not (ds.Tables("Customer")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerDataTable(ds.Tables("Customer")))
            End If
            If (Not (ds.Tables("DenType")) Is Nothing) Then
                MyBase.Tables.Add(New DenTypeDataTable(ds.Tables("DenType")))
            End If
            If (Not (ds.Tables("m_company")) Is Nothing) Then
                MyBase.Tables.Add(New m_companyDataTable(ds.Tables("m_company")))
            End If
            If (Not (ds.Tables("m_ctrl")) Is Nothing) Then
                MyBase.Tables.Add(New m_ctrlDataTable(ds.Tables("m_ctrl")))
            End If
            If (Not (ds.Tables("m_cust_bunrui")) Is Nothing) Then
                MyBase.Tables.Add(New m_cust_bunruiDataTable(ds.Tables("m_cust_bunrui")))
            End If
            If (Not (ds.Tables("m_hinsyu")) Is Nothing) Then
                MyBase.Tables.Add(New m_hinsyuDataTable(ds.Tables("m_hinsyu")))
            End If
            If (Not (ds.Tables("m_kaikyu")) Is Nothing) Then
                MyBase.Tables.Add(New m_kaikyuDataTable(ds.Tables("m_kaikyu")))
            End If
            If (Not (ds.Tables("m_keitai")) Is Nothing) Then
                MyBase.Tables.Add(New m_keitaiDataTable(ds.Tables("m_keitai")))
            End If
            If (Not (ds.Tables("m_ken_soryo")) Is Nothing) Then
                MyBase.Tables.Add(New m_ken_soryoDataTable(ds.Tables("m_ken_soryo")))
            End If
            If (Not (ds.Tables("m_ken_soryo_temp")) Is Nothing) Then
                MyBase.Tables.Add(New m_ken_soryo_tempDataTable(ds.Tables("m_ken_soryo_temp")))
            End If
            If (Not (ds.Tables("m_noshi")) Is Nothing) Then
                MyBase.Tables.Add(New m_noshiDataTable(ds.Tables("m_noshi")))
            End If
            If (Not (ds.Tables("m_soryo")) Is Nothing) Then
                MyBase.Tables.Add(New m_soryoDataTable(ds.Tables("m_soryo")))
            End If
            If (Not (ds.Tables("m_syohin")) Is Nothing) Then
                MyBase.Tables.Add(New m_syohinDataTable(ds.Tables("m_syohin")))
            End If
            If (Not (ds.Tables("m_tamasu")) Is Nothing) Then
                MyBase.Tables.Add(New m_tamasuDataTable(ds.Tables("m_tamasu")))
            End If
            If (Not (ds.Tables("m_tekiyo")) Is Nothing) Then
                MyBase.Tables.Add(New m_tekiyoDataTable(ds.Tables("m_tekiyo")))
            End If
            If (Not (ds.Tables("Nyukin")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinDataTable(ds.Tables("Nyukin")))
            End If
            If (Not (ds.Tables("Print_status")) Is Nothing) Then
                MyBase.Tables.Add(New Print_statusDataTable(ds.Tables("Print_status")))
            End If
            If (Not (ds.Tables("t_seikyu")) Is Nothing) Then
                MyBase.Tables.Add(New t_seikyuDataTable(ds.Tables("t_seikyu")))
            End If
            If (Not (ds.Tables("t_taiou_naiyo")) Is Nothing) Then
                MyBase.Tables.Add(New t_taiou_naiyoDataTable(ds.Tables("t_taiou_naiyo")))
            End If
            If (Not (ds.Tables("t_task")) Is Nothing) Then
                MyBase.Tables.Add(New t_taskDataTable(ds.Tables("t_task")))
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
    Public ReadOnly Property Buy() As BuyDataTable
        Get
            Return Me.tableBuy
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Buy_detail() As Buy_detailDataTable
        Get
            Return Me.tableBuy_detail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Combination() As CombinationDataTable
        Get
            Return Me.tableCombination
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Customer() As CustomerDataTable
        Get
            Return Me.tableCustomer
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DenType() As DenTypeDataTable
        Get
            Return Me.tableDenType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_company() As m_companyDataTable
        Get
            Return Me.tablem_company
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_ctrl() As m_ctrlDataTable
        Get
            Return Me.tablem_ctrl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_cust_bunrui() As m_cust_bunruiDataTable
        Get
            Return Me.tablem_cust_bunrui
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_hinsyu() As m_hinsyuDataTable
        Get
            Return Me.tablem_hinsyu
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_kaikyu() As m_kaikyuDataTable
        Get
            Return Me.tablem_kaikyu
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_keitai() As m_keitaiDataTable
        Get
            Return Me.tablem_keitai
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_ken_soryo() As m_ken_soryoDataTable
        Get
            Return Me.tablem_ken_soryo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_ken_soryo_temp() As m_ken_soryo_tempDataTable
        Get
            Return Me.tablem_ken_soryo_temp
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_noshi() As m_noshiDataTable
        Get
            Return Me.tablem_noshi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_soryo() As m_soryoDataTable
        Get
            Return Me.tablem_soryo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_syohin() As m_syohinDataTable
        Get
            Return Me.tablem_syohin
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_tamasu() As m_tamasuDataTable
        Get
            Return Me.tablem_tamasu
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property m_tekiyo() As m_tekiyoDataTable
        Get
            Return Me.tablem_tekiyo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Nyukin() As NyukinDataTable
        Get
            Return Me.tableNyukin
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Print_status() As Print_statusDataTable
        Get
            Return Me.tablePrint_status
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property t_seikyu() As t_seikyuDataTable
        Get
            Return Me.tablet_seikyu
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property t_taiou_naiyo() As t_taiou_naiyoDataTable
        Get
            Return Me.tablet_taiou_naiyo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property t_task() As t_taskDataTable
        Get
            Return Me.tablet_task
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
        Dim cln As Takuhai2008DataSet = CType(MyBase.Clone,Takuhai2008DataSet)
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
            If (Not (ds.Tables("Buy")) Is Nothing) Then
                MyBase.Tables.Add(New BuyDataTable(ds.Tables("Buy")))
            End If
            If (Not (ds.Tables("Buy_detail")) Is Nothing) Then
                MyBase.Tables.Add(New Buy_detailDataTable(ds.Tables("Buy_detail")))
            End If
            If (Not (ds.Tables("Combination")) Is Nothing) Then
                MyBase.Tables.Add(New CombinationDataTable(ds.Tables("Combination")))
            End If
            If (Not (ds.Tables("Customer")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerDataTable(ds.Tables("Customer")))
            End If
            If (Not (ds.Tables("DenType")) Is Nothing) Then
                MyBase.Tables.Add(New DenTypeDataTable(ds.Tables("DenType")))
            End If
            If (Not (ds.Tables("m_company")) Is Nothing) Then
                MyBase.Tables.Add(New m_companyDataTable(ds.Tables("m_company")))
            End If
            If (Not (ds.Tables("m_ctrl")) Is Nothing) Then
                MyBase.Tables.Add(New m_ctrlDataTable(ds.Tables("m_ctrl")))
            End If
            If (Not (ds.Tables("m_cust_bunrui")) Is Nothing) Then
                MyBase.Tables.Add(New m_cust_bunruiDataTable(ds.Tables("m_cust_bunrui")))
            End If
            If (Not (ds.Tables("m_hinsyu")) Is Nothing) Then
                MyBase.Tables.Add(New m_hinsyuDataTable(ds.Tables("m_hinsyu")))
            End If
            If (Not (ds.Tables("m_kaikyu")) Is Nothing) Then
                MyBase.Tables.Add(New m_kaikyuDataTable(ds.Tables("m_kaikyu")))
            End If
            If (Not (ds.Tables("m_keitai")) Is Nothing) Then
                MyBase.Tables.Add(New m_keitaiDataTable(ds.Tables("m_keitai")))
            End If
            If (Not (ds.Tables("m_ken_soryo")) Is Nothing) Then
                MyBase.Tables.Add(New m_ken_soryoDataTable(ds.Tables("m_ken_soryo")))
            End If
            If (Not (ds.Tables("m_ken_soryo_temp")) Is Nothing) Then
                MyBase.Tables.Add(New m_ken_soryo_tempDataTable(ds.Tables("m_ken_soryo_temp")))
            End If
            If (Not (ds.Tables("m_noshi")) Is Nothing) Then
                MyBase.Tables.Add(New m_noshiDataTable(ds.Tables("m_noshi")))
            End If
            If (Not (ds.Tables("m_soryo")) Is Nothing) Then
                MyBase.Tables.Add(New m_soryoDataTable(ds.Tables("m_soryo")))
            End If
            If (Not (ds.Tables("m_syohin")) Is Nothing) Then
                MyBase.Tables.Add(New m_syohinDataTable(ds.Tables("m_syohin")))
            End If
            If (Not (ds.Tables("m_tamasu")) Is Nothing) Then
                MyBase.Tables.Add(New m_tamasuDataTable(ds.Tables("m_tamasu")))
            End If
            If (Not (ds.Tables("m_tekiyo")) Is Nothing) Then
                MyBase.Tables.Add(New m_tekiyoDataTable(ds.Tables("m_tekiyo")))
            End If
            If (Not (ds.Tables("Nyukin")) Is Nothing) Then
                MyBase.Tables.Add(New NyukinDataTable(ds.Tables("Nyukin")))
            End If
            If (Not (ds.Tables("Print_status")) Is Nothing) Then
                MyBase.Tables.Add(New Print_statusDataTable(ds.Tables("Print_status")))
            End If
            If (Not (ds.Tables("t_seikyu")) Is Nothing) Then
                MyBase.Tables.Add(New t_seikyuDataTable(ds.Tables("t_seikyu")))
            End If
            If (Not (ds.Tables("t_taiou_naiyo")) Is Nothing) Then
                MyBase.Tables.Add(New t_taiou_naiyoDataTable(ds.Tables("t_taiou_naiyo")))
            End If
            If (Not (ds.Tables("t_task")) Is Nothing) Then
                MyBase.Tables.Add(New t_taskDataTable(ds.Tables("t_task")))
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
    
End Class
