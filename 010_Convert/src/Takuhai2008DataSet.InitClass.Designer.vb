Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBuy = CType(MyBase.Tables("Buy"),BuyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBuy) Is Nothing) Then
                Me.tableBuy.InitVars
            End If
        End If
        Me.tableBuy_detail = CType(MyBase.Tables("Buy_detail"),Buy_detailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBuy_detail) Is Nothing) Then
                Me.tableBuy_detail.InitVars
            End If
        End If
        Me.tableCombination = CType(MyBase.Tables("Combination"),CombinationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCombination) Is Nothing) Then
                Me.tableCombination.InitVars
            End If
        End If
        Me.tableCustomer = CType(MyBase.Tables("Customer"),CustomerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustomer) Is Nothing) Then
                Me.tableCustomer.InitVars
            End If
        End If
        Me.tableDenType = CType(MyBase.Tables("DenType"),DenTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDenType) Is Nothing) Then
                Me.tableDenType.InitVars
            End If
        End If
        Me.tablem_company = CType(MyBase.Tables("m_company"),m_companyDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_company) Is Nothing) Then
                Me.tablem_company.InitVars
            End If
        End If
        Me.tablem_ctrl = CType(MyBase.Tables("m_ctrl"),m_ctrlDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_ctrl) Is Nothing) Then
                Me.tablem_ctrl.InitVars
            End If
        End If
        Me.tablem_cust_bunrui = CType(MyBase.Tables("m_cust_bunrui"),m_cust_bunruiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_cust_bunrui) Is Nothing) Then
                Me.tablem_cust_bunrui.InitVars
            End If
        End If
        Me.tablem_hinsyu = CType(MyBase.Tables("m_hinsyu"),m_hinsyuDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_hinsyu) Is Nothing) Then
                Me.tablem_hinsyu.InitVars
            End If
        End If
        Me.tablem_kaikyu = CType(MyBase.Tables("m_kaikyu"),m_kaikyuDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_kaikyu) Is Nothing) Then
                Me.tablem_kaikyu.InitVars
            End If
        End If
        Me.tablem_keitai = CType(MyBase.Tables("m_keitai"),m_keitaiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_keitai) Is Nothing) Then
                Me.tablem_keitai.InitVars
            End If
        End If
        Me.tablem_ken_soryo = CType(MyBase.Tables("m_ken_soryo"),m_ken_soryoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_ken_soryo) Is Nothing) Then
                Me.tablem_ken_soryo.InitVars
            End If
        End If
        Me.tablem_ken_soryo_temp = CType(MyBase.Tables("m_ken_soryo_temp"),m_ken_soryo_tempDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_ken_soryo_temp) Is Nothing) Then
                Me.tablem_ken_soryo_temp.InitVars
            End If
        End If
        Me.tablem_noshi = CType(MyBase.Tables("m_noshi"),m_noshiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_noshi) Is Nothing) Then
                Me.tablem_noshi.InitVars
            End If
        End If
        Me.tablem_soryo = CType(MyBase.Tables("m_soryo"),m_soryoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_soryo) Is Nothing) Then
                Me.tablem_soryo.InitVars
            End If
        End If
        Me.tablem_syohin = CType(MyBase.Tables("m_syohin"),m_syohinDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_syohin) Is Nothing) Then
                Me.tablem_syohin.InitVars
            End If
        End If
        Me.tablem_tamasu = CType(MyBase.Tables("m_tamasu"),m_tamasuDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_tamasu) Is Nothing) Then
                Me.tablem_tamasu.InitVars
            End If
        End If
        Me.tablem_tekiyo = CType(MyBase.Tables("m_tekiyo"),m_tekiyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablem_tekiyo) Is Nothing) Then
                Me.tablem_tekiyo.InitVars
            End If
        End If
        Me.tableNyukin = CType(MyBase.Tables("Nyukin"),NyukinDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNyukin) Is Nothing) Then
                Me.tableNyukin.InitVars
            End If
        End If
        Me.tablePrint_status = CType(MyBase.Tables("Print_status"),Print_statusDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrint_status) Is Nothing) Then
                Me.tablePrint_status.InitVars
            End If
        End If
        Me.tablet_seikyu = CType(MyBase.Tables("t_seikyu"),t_seikyuDataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_seikyu) Is Nothing) Then
                Me.tablet_seikyu.InitVars
            End If
        End If
        Me.tablet_taiou_naiyo = CType(MyBase.Tables("t_taiou_naiyo"),t_taiou_naiyoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_taiou_naiyo) Is Nothing) Then
                Me.tablet_taiou_naiyo.InitVars
            End If
        End If
        Me.tablet_task = CType(MyBase.Tables("t_task"),t_taskDataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_task) Is Nothing) Then
                Me.tablet_task.InitVars
            End If
        End If
        Me.relationFK_Buy_m_company = Me.Relations("FK_Buy_m_company")
        Me.relationFK_Buy_Nyukin = Me.Relations("FK_Buy_Nyukin")
        Me.relationFK_Buy_detail_Buy = Me.Relations("FK_Buy_detail_Buy")
        Me.relationFK_Combination_m_company = Me.Relations("FK_Combination_m_company")
        Me.relationFK_Customer_m_company = Me.Relations("FK_Customer_m_company")
        Me.relationFK_Customer_Nyukin = Me.Relations("FK_Customer_Nyukin")
        Me.relationFK_DenType_m_company = Me.Relations("FK_DenType_m_company")
        Me.relationFK_m_ctrl_m_company = Me.Relations("FK_m_ctrl_m_company")
        Me.relationFK_m_hinsyu_m_company = Me.Relations("FK_m_hinsyu_m_company")
        Me.relationFK_m_kaikyu_m_company = Me.Relations("FK_m_kaikyu_m_company")
        Me.relationFK_m_keitai_m_company = Me.Relations("FK_m_keitai_m_company")
        Me.relationFK_m_noshi_m_company = Me.Relations("FK_m_noshi_m_company")
        Me.relationFK_m_syohin_m_company = Me.Relations("FK_m_syohin_m_company")
        Me.relationFK_m_tamasu_m_company = Me.Relations("FK_m_tamasu_m_company")
        Me.relationFK_m_tekiyo_m_company = Me.Relations("FK_m_tekiyo_m_company")
        Me.relationFK_Print_status_Buy_detail = Me.Relations("FK_Print_status_Buy_detail")
        Me.relationFK_t_task_m_company = Me.Relations("FK_t_task_m_company")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Takuhai2008DataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Takuhai2008DataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBuy = New BuyDataTable()
        MyBase.Tables.Add(Me.tableBuy)
        Me.tableBuy_detail = New Buy_detailDataTable()
        MyBase.Tables.Add(Me.tableBuy_detail)
        Me.tableCombination = New CombinationDataTable()
        MyBase.Tables.Add(Me.tableCombination)
        Me.tableCustomer = New CustomerDataTable()
        MyBase.Tables.Add(Me.tableCustomer)
        Me.tableDenType = New DenTypeDataTable()
        MyBase.Tables.Add(Me.tableDenType)
        Me.tablem_company = New m_companyDataTable()
        MyBase.Tables.Add(Me.tablem_company)
        Me.tablem_ctrl = New m_ctrlDataTable()
        MyBase.Tables.Add(Me.tablem_ctrl)
        Me.tablem_cust_bunrui = New m_cust_bunruiDataTable()
        MyBase.Tables.Add(Me.tablem_cust_bunrui)
        Me.tablem_hinsyu = New m_hinsyuDataTable()
        MyBase.Tables.Add(Me.tablem_hinsyu)
        Me.tablem_kaikyu = New m_kaikyuDataTable()
        MyBase.Tables.Add(Me.tablem_kaikyu)
        Me.tablem_keitai = New m_keitaiDataTable()
        MyBase.Tables.Add(Me.tablem_keitai)
        Me.tablem_ken_soryo = New m_ken_soryoDataTable()
        MyBase.Tables.Add(Me.tablem_ken_soryo)
        Me.tablem_ken_soryo_temp = New m_ken_soryo_tempDataTable()
        MyBase.Tables.Add(Me.tablem_ken_soryo_temp)
        Me.tablem_noshi = New m_noshiDataTable()
        MyBase.Tables.Add(Me.tablem_noshi)
        Me.tablem_soryo = New m_soryoDataTable()
        MyBase.Tables.Add(Me.tablem_soryo)
        Me.tablem_syohin = New m_syohinDataTable()
        MyBase.Tables.Add(Me.tablem_syohin)
        Me.tablem_tamasu = New m_tamasuDataTable()
        MyBase.Tables.Add(Me.tablem_tamasu)
        Me.tablem_tekiyo = New m_tekiyoDataTable()
        MyBase.Tables.Add(Me.tablem_tekiyo)
        Me.tableNyukin = New NyukinDataTable()
        MyBase.Tables.Add(Me.tableNyukin)
        Me.tablePrint_status = New Print_statusDataTable()
        MyBase.Tables.Add(Me.tablePrint_status)
        Me.tablet_seikyu = New t_seikyuDataTable()
        MyBase.Tables.Add(Me.tablet_seikyu)
        Me.tablet_taiou_naiyo = New t_taiou_naiyoDataTable()
        MyBase.Tables.Add(Me.tablet_taiou_naiyo)
        Me.tablet_task = New t_taskDataTable()
        MyBase.Tables.Add(Me.tablet_task)
        Me.relationFK_Buy_m_company = New Global.System.Data.DataRelation("FK_Buy_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableBuy.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Buy_m_company)
        Me.relationFK_Buy_Nyukin = New Global.System.Data.DataRelation("FK_Buy_Nyukin", New Global.System.Data.DataColumn() {Me.tableNyukin.nyukin_cdColumn, Me.tableNyukin.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableBuy.Customer_nyukinColumn, Me.tableBuy.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Buy_Nyukin)
        Me.relationFK_Buy_detail_Buy = New Global.System.Data.DataRelation("FK_Buy_detail_Buy", New Global.System.Data.DataColumn() {Me.tableBuy.DennoColumn, Me.tableBuy.den_toroku_dtColumn, Me.tableBuy.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableBuy_detail.DennoColumn, Me.tableBuy_detail.den_toroku_dtColumn, Me.tableBuy_detail.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Buy_detail_Buy)
        Me.relationFK_Combination_m_company = New Global.System.Data.DataRelation("FK_Combination_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableCombination.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Combination_m_company)
        Me.relationFK_Customer_m_company = New Global.System.Data.DataRelation("FK_Customer_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableCustomer.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Customer_m_company)
        Me.relationFK_Customer_Nyukin = New Global.System.Data.DataRelation("FK_Customer_Nyukin", New Global.System.Data.DataColumn() {Me.tableNyukin.nyukin_cdColumn, Me.tableNyukin.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableCustomer.Customer_nyukinColumn, Me.tableCustomer.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Customer_Nyukin)
        Me.relationFK_DenType_m_company = New Global.System.Data.DataRelation("FK_DenType_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tableDenType.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_DenType_m_company)
        Me.relationFK_m_ctrl_m_company = New Global.System.Data.DataRelation("FK_m_ctrl_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_ctrl.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_ctrl_m_company)
        Me.relationFK_m_hinsyu_m_company = New Global.System.Data.DataRelation("FK_m_hinsyu_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_hinsyu.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_hinsyu_m_company)
        Me.relationFK_m_kaikyu_m_company = New Global.System.Data.DataRelation("FK_m_kaikyu_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_kaikyu.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_kaikyu_m_company)
        Me.relationFK_m_keitai_m_company = New Global.System.Data.DataRelation("FK_m_keitai_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_keitai.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_keitai_m_company)
        Me.relationFK_m_noshi_m_company = New Global.System.Data.DataRelation("FK_m_noshi_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_noshi.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_noshi_m_company)
        Me.relationFK_m_syohin_m_company = New Global.System.Data.DataRelation("FK_m_syohin_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_syohin.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_syohin_m_company)
        Me.relationFK_m_tamasu_m_company = New Global.System.Data.DataRelation("FK_m_tamasu_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_tamasu.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_tamasu_m_company)
        Me.relationFK_m_tekiyo_m_company = New Global.System.Data.DataRelation("FK_m_tekiyo_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablem_tekiyo.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_m_tekiyo_m_company)
        Me.relationFK_Print_status_Buy_detail = New Global.System.Data.DataRelation("FK_Print_status_Buy_detail", New Global.System.Data.DataColumn() {Me.tableBuy_detail.DennoColumn, Me.tableBuy_detail.den_toroku_dtColumn, Me.tableBuy_detail.row_noColumn, Me.tableBuy_detail.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablePrint_status.DennoColumn, Me.tablePrint_status.den_toroku_dtColumn, Me.tablePrint_status.row_noColumn, Me.tablePrint_status.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_Print_status_Buy_detail)
        Me.relationFK_t_task_m_company = New Global.System.Data.DataRelation("FK_t_task_m_company", New Global.System.Data.DataColumn() {Me.tablem_company.company_cdColumn}, New Global.System.Data.DataColumn() {Me.tablet_task.company_cdColumn}, false)
        Me.Relations.Add(Me.relationFK_t_task_m_company)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBuy() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBuy_detail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCombination() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCustomer() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDenType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_company() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_ctrl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_cust_bunrui() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_hinsyu() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_kaikyu() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_keitai() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_ken_soryo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_ken_soryo_temp() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_noshi() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_soryo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_syohin() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_tamasu() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializem_tekiyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNyukin() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePrint_status() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializet_seikyu() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializet_taiou_naiyo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializet_task() As Boolean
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
        Dim ds As Takuhai2008DataSet = New Takuhai2008DataSet()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BuyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columnCustomer_kana As Global.System.Data.DataColumn
        
        Private columnCustomer_zip As Global.System.Data.DataColumn
        
        Private columnCustomer_add1 As Global.System.Data.DataColumn
        
        Private columnCustomer_add2 As Global.System.Data.DataColumn
        
        Private columnCustomer_add3 As Global.System.Data.DataColumn
        
        Private columnCustomer_tel As Global.System.Data.DataColumn
        
        Private columnCustomer_fax As Global.System.Data.DataColumn
        
        Private columnCustomer_keitai As Global.System.Data.DataColumn
        
        Private columnCustomer_email As Global.System.Data.DataColumn
        
        Private columnCustomer_nyukin As Global.System.Data.DataColumn
        
        Private columnCustomer_hurikomi As Global.System.Data.DataColumn
        
        Private columnCustomer_tyukai As Global.System.Data.DataColumn
        
        Private columntoroku_dt As Global.System.Data.DataColumn
        
        Private columnkoshin_dt As Global.System.Data.DataColumn
        
        Private columnNyukin_Status As Global.System.Data.DataColumn
        
        Private columnCustomer_name2 As Global.System.Data.DataColumn
        
        Private columnCustomer_koza As Global.System.Data.DataColumn
        
        Private columnseikyu_cd As Global.System.Data.DataColumn
        
        Private columnkeisyo As Global.System.Data.DataColumn
        
        Private columnnyukin_dt As Global.System.Data.DataColumn
        
        Private columnprint_flg As Global.System.Data.DataColumn
        
        Private columnentry_kbn As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_print_flg As Global.System.Data.DataColumn
        
        Private columnseikyu_print_dt As Global.System.Data.DataColumn
        
        Private columnseikyu_no As Global.System.Data.DataColumn
        
        Private columnseikyu_reg_dt As Global.System.Data.DataColumn
        
        Private columnbiko As Global.System.Data.DataColumn
        
        Private columnseikyu_taisyo_flg As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event BuyRowChanging As BuyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event BuyRowChanged As BuyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event BuyRowDeleting As BuyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event BuyRowDeleted As BuyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Buy"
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
        Public ReadOnly Property Customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_kana
            End Get
        End Property
        
    End Class
    
End Class
