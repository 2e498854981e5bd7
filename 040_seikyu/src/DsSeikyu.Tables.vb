Option Strict Off
Option Explicit On

''' <summary>
''' The members of DsSeikyu's tables that their designer pieces lack: columns, constructors, indexers and events.
''' </summary>
Partial Public Class DsSeikyu

    Partial Public Class SeikyusyoDataTable
        Private columnunion_no As Global.System.Data.DataColumn
        Private columnseikyu_cd As Global.System.Data.DataColumn
        Private columnCustomer_name As Global.System.Data.DataColumn
        Private columnCustomer_zip As Global.System.Data.DataColumn
        Private columnCustomer_add1 As Global.System.Data.DataColumn
        Private columnCustomer_add2 As Global.System.Data.DataColumn
        Private columnCustomer_add3 As Global.System.Data.DataColumn
        Private columnCustomer_tel As Global.System.Data.DataColumn
        Private columnkeisyo As Global.System.Data.DataColumn
        Private columnCustomer_name2 As Global.System.Data.DataColumn
        Private columncompany_cd As Global.System.Data.DataColumn
        Private columncompany_name As Global.System.Data.DataColumn
        Private columncompany_zip As Global.System.Data.DataColumn
        Private columncompany_add1 As Global.System.Data.DataColumn
        Private columncompany_add2 As Global.System.Data.DataColumn
        Private columncompany_tel As Global.System.Data.DataColumn
        Private columncompany_fax As Global.System.Data.DataColumn
        Private columncompany_bank As Global.System.Data.DataColumn
        Private columncompany_bankaccount_name As Global.System.Data.DataColumn
        Private columncompany_bankaccount_no As Global.System.Data.DataColumn
        Private columndaihyo_name As Global.System.Data.DataColumn
        Private columnhasou_dt As Global.System.Data.DataColumn
        Private columntodoke_id As Global.System.Data.DataColumn
        Private columntodoke_name As Global.System.Data.DataColumn
        Private columnsyohin_cd As Global.System.Data.DataColumn
        Private columnsyohin_name As Global.System.Data.DataColumn
        Private columnsuryo As Global.System.Data.DataColumn
        Private columntanka As Global.System.Data.DataColumn
        Private columnamount As Global.System.Data.DataColumn
        Private columnDenno As Global.System.Data.DataColumn
        Private columnsort_no As Global.System.Data.DataColumn
        Private columntodoke_keisyo As Global.System.Data.DataColumn
        Private columncompany_yubinaccount_no As Global.System.Data.DataColumn
        Private columnirai_id As Global.System.Data.DataColumn
        Private columnirai_name As Global.System.Data.DataColumn
        Private columnirai_keisyo As Global.System.Data.DataColumn
        Private columnseikyu_no As Global.System.Data.DataColumn
        Private columnseikyu_reg_dt As Global.System.Data.DataColumn
        Private columnseikyu_dt As Global.System.Data.DataColumn
        Private columnnebiki_amount As Global.System.Data.DataColumn
        Private columnbiko1 As Global.System.Data.DataColumn
        Private columnbiko2 As Global.System.Data.DataColumn
        Private columnbiko3 As Global.System.Data.DataColumn
        Private columncompany_bank_branch As Global.System.Data.DataColumn
        Private columncompany_yubinaccount_name As Global.System.Data.DataColumn
        Private columntax As Global.System.Data.DataColumn
        Private columncompany_email As Global.System.Data.DataColumn
        Private columnnyukinamount As Global.System.Data.DataColumn
        Private columnnyukindt As Global.System.Data.DataColumn
        Private columnirai_lenB As Global.System.Data.DataColumn
        Private columnsoryo As Global.System.Data.DataColumn
        Private columntodoke_lenB As Global.System.Data.DataColumn
        Private columnsyohin_lenB As Global.System.Data.DataColumn
        Private columntax_kbn As Global.System.Data.DataColumn
        Private columnbiko4 As Global.System.Data.DataColumn
        Private columnseikyu_tax As Global.System.Data.DataColumn
        Private columnfurikomi1_flg As Global.System.Data.DataColumn
        Private columnfurikomi1_item1 As Global.System.Data.DataColumn
        Private columnfurikomi1_item2 As Global.System.Data.DataColumn
        Private columnfurikomi1_item3 As Global.System.Data.DataColumn
        Private columnfurikomi1_item4 As Global.System.Data.DataColumn
        Private columnfurikomi2_flg As Global.System.Data.DataColumn
        Private columnfurikomi2_item1 As Global.System.Data.DataColumn
        Private columnfurikomi2_item2 As Global.System.Data.DataColumn
        Private columnfurikomi2_item3 As Global.System.Data.DataColumn
        Private columnfurikomi2_item4 As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Seikyusyo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property union_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnunion_no
            End Get
        End Property

        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property

        Public ReadOnly Property Customer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name
            End Get
        End Property

        Public ReadOnly Property Customer_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_zip
            End Get
        End Property

        Public ReadOnly Property Customer_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add1
            End Get
        End Property

        Public ReadOnly Property Customer_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add2
            End Get
        End Property

        Public ReadOnly Property Customer_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add3
            End Get
        End Property

        Public ReadOnly Property Customer_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_tel
            End Get
        End Property

        Public ReadOnly Property keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeisyo
            End Get
        End Property

        Public ReadOnly Property Customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name2
            End Get
        End Property

        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property

        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property

        Public ReadOnly Property company_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_zip
            End Get
        End Property

        Public ReadOnly Property company_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add1
            End Get
        End Property

        Public ReadOnly Property company_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add2
            End Get
        End Property

        Public ReadOnly Property company_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_tel
            End Get
        End Property

        Public ReadOnly Property company_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_fax
            End Get
        End Property

        Public ReadOnly Property company_bankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bank
            End Get
        End Property

        Public ReadOnly Property company_bankaccount_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bankaccount_name
            End Get
        End Property

        Public ReadOnly Property company_bankaccount_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bankaccount_no
            End Get
        End Property

        Public ReadOnly Property daihyo_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaihyo_name
            End Get
        End Property

        Public ReadOnly Property hasou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_dt
            End Get
        End Property

        Public ReadOnly Property todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_id
            End Get
        End Property

        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property

        Public ReadOnly Property syohin_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_cd
            End Get
        End Property

        Public ReadOnly Property syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name
            End Get
        End Property

        Public ReadOnly Property suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo
            End Get
        End Property

        Public ReadOnly Property tankaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntanka
            End Get
        End Property

        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property

        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property

        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property

        Public ReadOnly Property todoke_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keisyo
            End Get
        End Property

        Public ReadOnly Property company_yubinaccount_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_yubinaccount_no
            End Get
        End Property

        Public ReadOnly Property irai_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_id
            End Get
        End Property

        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property

        Public ReadOnly Property irai_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_keisyo
            End Get
        End Property

        Public ReadOnly Property seikyu_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_no
            End Get
        End Property

        Public ReadOnly Property seikyu_reg_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_reg_dt
            End Get
        End Property

        Public ReadOnly Property seikyu_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_dt
            End Get
        End Property

        Public ReadOnly Property nebiki_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnebiki_amount
            End Get
        End Property

        Public ReadOnly Property biko1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko1
            End Get
        End Property

        Public ReadOnly Property biko2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko2
            End Get
        End Property

        Public ReadOnly Property biko3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko3
            End Get
        End Property

        Public ReadOnly Property company_bank_branchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bank_branch
            End Get
        End Property

        Public ReadOnly Property company_yubinaccount_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_yubinaccount_name
            End Get
        End Property

        Public ReadOnly Property taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax
            End Get
        End Property

        Public ReadOnly Property company_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_email
            End Get
        End Property

        Public ReadOnly Property nyukinamountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukinamount
            End Get
        End Property

        Public ReadOnly Property nyukindtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukindt
            End Get
        End Property

        Public ReadOnly Property irai_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_lenB
            End Get
        End Property

        Public ReadOnly Property soryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoryo
            End Get
        End Property

        Public ReadOnly Property todoke_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_lenB
            End Get
        End Property

        Public ReadOnly Property syohin_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_lenB
            End Get
        End Property

        Public ReadOnly Property tax_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax_kbn
            End Get
        End Property

        Public ReadOnly Property biko4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko4
            End Get
        End Property

        Public ReadOnly Property seikyu_taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_tax
            End Get
        End Property

        Public ReadOnly Property furikomi1_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_flg
            End Get
        End Property

        Public ReadOnly Property furikomi1_item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item1
            End Get
        End Property

        Public ReadOnly Property furikomi1_item2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item2
            End Get
        End Property

        Public ReadOnly Property furikomi1_item3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item3
            End Get
        End Property

        Public ReadOnly Property furikomi1_item4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item4
            End Get
        End Property

        Public ReadOnly Property furikomi2_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi2_flg
            End Get
        End Property

        Public ReadOnly Property furikomi2_item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi2_item1
            End Get
        End Property

        Public ReadOnly Property furikomi2_item2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi2_item2
            End Get
        End Property

        Public ReadOnly Property furikomi2_item3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi2_item3
            End Get
        End Property

        Public ReadOnly Property furikomi2_item4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi2_item4
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As SeikyusyoRow
            Get
                Return CType(Me.Rows(index), SeikyusyoRow)
            End Get
        End Property

        Public Event SeikyusyoRowChanging As SeikyusyoRowChangeEventHandler

        Public Event SeikyusyoRowChanged As SeikyusyoRowChangeEventHandler
    End Class

    Partial Public Class NyukinGokeiMonthDataTable

        Public Function NewNyukinGokeiMonthRow() As NyukinGokeiMonthRow
            Return CType(Me.NewRow, NyukinGokeiMonthRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NyukinGokeiMonthRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NyukinGokeiMonthRow)
        End Function

        Private Sub InitClass()
            Me.columnnyukin_cd = New Global.System.Data.DataColumn("nyukin_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_cd)
            Me.columnnyukin_name = New Global.System.Data.DataColumn("nyukin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_name)
            Me.columnnyukin_amount = New Global.System.Data.DataColumn("nyukin_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_amount)
            Me.columnnebiki_amount = New Global.System.Data.DataColumn("nebiki_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnebiki_amount)
            Me.columnuriage_amount = New Global.System.Data.DataColumn("uriage_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuriage_amount)
            Me.columnsoryo = New Global.System.Data.DataColumn("soryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoryo)
            Me.columnnyukin_dt = New Global.System.Data.DataColumn("nyukin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_dt)
            Me.columnseikyu_no = New Global.System.Data.DataColumn("seikyu_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_no)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnCustomer_add1 = New Global.System.Data.DataColumn("Customer_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add1)
            Me.columnCustomer_tel = New Global.System.Data.DataColumn("Customer_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_tel)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columndt_t = New Global.System.Data.DataColumn("dt_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_t)
            Me.columntuki = New Global.System.Data.DataColumn("tuki", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
        End Sub
    End Class

    Partial Public Class TuisekiItiranDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "TuisekiItiran"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property Kanri_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKanri_no
            End Get
        End Property

        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property

        Public ReadOnly Property Den_toiawaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDen_toiawase
            End Get
        End Property

        Public ReadOnly Property kakunin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkakunin_dt
            End Get
        End Property

        Public ReadOnly Property haitatu_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatu_status
            End Get
        End Property

        Public ReadOnly Property den_toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnden_toroku_dt
            End Get
        End Property

        Public ReadOnly Property print_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprint_dt
            End Get
        End Property

        Public ReadOnly Property row_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_no
            End Get
        End Property

        Public ReadOnly Property jikko_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjikko_dt
            End Get
        End Property

        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property

        Public ReadOnly Property irai_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_tel
            End Get
        End Property

        Public ReadOnly Property dentypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndentype
            End Get
        End Property

        Public ReadOnly Property gyosya_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngyosya_cd
            End Get
        End Property

        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property

        Public ReadOnly Property todoke_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_tel
            End Get
        End Property

        Public ReadOnly Property syohin_name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name1
            End Get
        End Property

        Public ReadOnly Property dennameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndenname
            End Get
        End Property

        Public ReadOnly Property haitatsu_kibo_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatsu_kibo_dt
            End Get
        End Property

        Public ReadOnly Property hasou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_dt
            End Get
        End Property

        Public ReadOnly Property syohin_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name2
            End Get
        End Property

        Public ReadOnly Property syohin_name3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name3
            End Get
        End Property

        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property

        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property

        Public ReadOnly Property irai_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_keisyo
            End Get
        End Property

        Public ReadOnly Property todoke_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keisyo
            End Get
        End Property

        Public ReadOnly Property customer_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_zip
            End Get
        End Property

        Public ReadOnly Property customer_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_add1
            End Get
        End Property

        Public ReadOnly Property customer_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_add2
            End Get
        End Property

        Public ReadOnly Property customer_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_add3
            End Get
        End Property

        Public ReadOnly Property customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_name2
            End Get
        End Property

        Public ReadOnly Property irai_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_lenB
            End Get
        End Property

        Public ReadOnly Property todoke_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_lenB
            End Get
        End Property

        Public ReadOnly Property syohin_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_lenB
            End Get
        End Property

        Public ReadOnly Property syohin_su1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_su1
            End Get
        End Property

        Public ReadOnly Property syohin_su2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_su2
            End Get
        End Property

        Public ReadOnly Property syohin_su3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_su3
            End Get
        End Property

        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property

        Public ReadOnly Property seikyu_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_no
            End Get
        End Property

        Public ReadOnly Property seikyu_o_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_o_dt
            End Get
        End Property

        Public ReadOnly Property yotei_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyotei_dt
            End Get
        End Property

        Public ReadOnly Property irai_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_id
            End Get
        End Property

        Public ReadOnly Property todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_id
            End Get
        End Property

        Public ReadOnly Property seikyu_sortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_sort
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As TuisekiItiranRow
            Get
                Return CType(Me.Rows(index), TuisekiItiranRow)
            End Get
        End Property
    End Class
End Class
