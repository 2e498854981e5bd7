Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DenTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columndentype = New Global.System.Data.DataColumn("dentype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndentype)
            Me.columndenname = New Global.System.Data.DataColumn("denname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndenname)
            Me.columnhyoji_flg = New Global.System.Data.DataColumn("hyoji_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhyoji_flg)
            Me.columnleft_margin = New Global.System.Data.DataColumn("left_margin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnleft_margin)
            Me.columntop_margin = New Global.System.Data.DataColumn("top_margin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntop_margin)
            Me.columndefault_printer = New Global.System.Data.DataColumn("default_printer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndefault_printer)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columnpapersizeno = New Global.System.Data.DataColumn("papersizeno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpapersizeno)
            Me.columnprtname = New Global.System.Data.DataColumn("prtname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprtname)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columnprnport = New Global.System.Data.DataColumn("prnport", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprnport)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columndenflg = New Global.System.Data.DataColumn("denflg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndenflg)
            Me.columngyosya_cd = New Global.System.Data.DataColumn("gyosya_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngyosya_cd)
            Me.columnkoguti_flg = New Global.System.Data.DataColumn("koguti_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoguti_flg)
            Me.columnsyoki_flg = New Global.System.Data.DataColumn("syoki_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyoki_flg)
            Me.columndentype_koguti = New Global.System.Data.DataColumn("dentype_koguti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndentype_koguti)
            Me.columnhelp_keyword = New Global.System.Data.DataColumn("help_keyword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhelp_keyword)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columndentype, Me.columncompany_cd}, True))
            Me.columndentype.AllowDBNull = False
            Me.columndentype.MaxLength = 3
            Me.columndenname.MaxLength = 50
            Me.columnhyoji_flg.MaxLength = 1
            Me.columndefault_printer.MaxLength = 100
            Me.columnprtname.MaxLength = 100
            Me.columnprnport.MaxLength = 100
            Me.columncompany_cd.AllowDBNull = False
            Me.columncompany_cd.MaxLength = 10
            Me.columndenflg.MaxLength = 1
            Me.columngyosya_cd.MaxLength = 5
            Me.columnkoguti_flg.MaxLength = 1
            Me.columnsyoki_flg.MaxLength = 1
            Me.columndentype_koguti.MaxLength = 3
            Me.columnhelp_keyword.MaxLength = 100
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewDenTypeRow() As DenTypeRow
            Return CType(Me.NewRow, DenTypeRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DenTypeRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DenTypeRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DenTypeRowChanged(Me, New DenTypeRowChangeEvent(CType(e.Row, DenTypeRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DenTypeRowChanging(Me, New DenTypeRowChangeEvent(CType(e.Row, DenTypeRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DenTypeRowDeleted(Me, New DenTypeRowChangeEvent(CType(e.Row, DenTypeRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DenTypeRowDeleting(Me, New DenTypeRowChangeEvent(CType(e.Row, DenTypeRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveDenTypeRow(ByVal row As DenTypeRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Takuhai2008DataSet = New Takuhai2008DataSet()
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
            attribute2.FixedValue = "DenTypeDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length) _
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
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class m_companyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columncompany_cd As Global.System.Data.DataColumn

        Private columncompany_name As Global.System.Data.DataColumn

        Private columncompany_zip As Global.System.Data.DataColumn

        Private columncompany_add1 As Global.System.Data.DataColumn

        Private columncompany_add2 As Global.System.Data.DataColumn

        Private columncompany_tel As Global.System.Data.DataColumn

        Private columncompany_fax As Global.System.Data.DataColumn

        Private columncompany_bank As Global.System.Data.DataColumn

        Private columncompany_bankaccount_name As Global.System.Data.DataColumn

        Private columncompany_yubinaccount_no As Global.System.Data.DataColumn

        Private columncompany_bankaccount_no As Global.System.Data.DataColumn

        Private columnhasusyori_kbn As Global.System.Data.DataColumn

        Private columntax_rates As Global.System.Data.DataColumn

        Private columntoroku_dt As Global.System.Data.DataColumn

        Private columnkoshin_dt As Global.System.Data.DataColumn

        Private columndaihyo_name As Global.System.Data.DataColumn

        Private columnlcd As Global.System.Data.DataColumn

        Private columnrcd As Global.System.Data.DataColumn

        Private columncolorcd As Global.System.Data.DataColumn

        Private columnini_dentype As Global.System.Data.DataColumn

        Private columnCustomer_nyukin As Global.System.Data.DataColumn

        Private columnseason_dt As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
            Me.TableName = "m_company"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_zip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_tel
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_fax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_bankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bank
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_bankaccount_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bankaccount_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_yubinaccount_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_yubinaccount_no
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_bankaccount_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bankaccount_no
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property hasusyori_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasusyori_kbn
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tax_ratesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax_rates
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntoroku_dt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property koshin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkoshin_dt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property daihyo_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaihyo_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property lcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlcd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property rcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrcd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property colorcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorcd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ini_dentypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnini_dentype
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Customer_nyukinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_nyukin
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property season_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseason_dt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As m_companyRow
            Get
                Return CType(Me.Rows(index),m_companyRow)
            End Get
        End Property

        Public Event m_companyRowChanging As m_companyRowChangeEventHandler

        Public Event m_companyRowChanged As m_companyRowChangeEventHandler

        Public Event m_companyRowDeleting As m_companyRowChangeEventHandler

        Public Event m_companyRowDeleted As m_companyRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub Addm_companyRow(ByVal row As m_companyRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function Addm_companyRow( _
                    ByVal company_cd As String,  _
                    ByVal company_name As String,  _
                    ByVal company_zip As String,  _
                    ByVal company_add1 As String,  _
                    ByVal company_add2 As String,  _
                    ByVal company_tel As String,  _
                    ByVal company_fax As String,  _
                    ByVal company_bank As String,  _
                    ByVal company_bankaccount_name As String,  _
                    ByVal company_yubinaccount_no As String,  _
                    ByVal company_bankaccount_no As String,  _
                    ByVal hasusyori_kbn As String,  _
                    ByVal tax_rates As Decimal,  _
                    ByVal toroku_dt As Date,  _
                    ByVal koshin_dt As Date,  _
                    ByVal daihyo_name As String,  _
                    ByVal lcd As String,  _
                    ByVal rcd As String,  _
                    ByVal colorcd As Decimal,  _
                    ByVal ini_dentype As String,  _
                    ByVal Customer_nyukin As String,  _
                    ByVal season_dt As Date) As m_companyRow
            Dim rowm_companyRow As m_companyRow = CType(Me.NewRow,m_companyRow)
            Dim columnValuesArray() As Object = New Object() {company_cd, company_name, company_zip, company_add1, company_add2, company_tel, company_fax, company_bank, company_bankaccount_name, company_yubinaccount_no, company_bankaccount_no, hasusyori_kbn, tax_rates, toroku_dt, koshin_dt, daihyo_name, lcd, rcd, colorcd, ini_dentype, Customer_nyukin, season_dt}
            rowm_companyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowm_companyRow)
            Return rowm_companyRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindBycompany_cd(ByVal company_cd As String) As m_companyRow
            Return CType(Me.Rows.Find(New Object() {company_cd}),m_companyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As m_companyDataTable = CType(MyBase.Clone,m_companyDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New m_companyDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columncompany_zip = MyBase.Columns("company_zip")
            Me.columncompany_add1 = MyBase.Columns("company_add1")
            Me.columncompany_add2 = MyBase.Columns("company_add2")
            Me.columncompany_tel = MyBase.Columns("company_tel")
            Me.columncompany_fax = MyBase.Columns("company_fax")
            Me.columncompany_bank = MyBase.Columns("company_bank")
            Me.columncompany_bankaccount_name = MyBase.Columns("company_bankaccount_name")
            Me.columncompany_yubinaccount_no = MyBase.Columns("company_yubinaccount_no")
            Me.columncompany_bankaccount_no = MyBase.Columns("company_bankaccount_no")
            Me.columnhasusyori_kbn = MyBase.Columns("hasusyori_kbn")
            Me.columntax_rates = MyBase.Columns("tax_rates")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columndaihyo_name = MyBase.Columns("daihyo_name")
            Me.columnlcd = MyBase.Columns("lcd")
            Me.columnrcd = MyBase.Columns("rcd")
            Me.columncolorcd = MyBase.Columns("colorcd")
            Me.columnini_dentype = MyBase.Columns("ini_dentype")
            Me.columnCustomer_nyukin = MyBase.Columns("Customer_nyukin")
            Me.columnseason_dt = MyBase.Columns("season_dt")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columncompany_zip = New Global.System.Data.DataColumn("company_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_zip)
            Me.columncompany_add1 = New Global.System.Data.DataColumn("company_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_add1)
            Me.columncompany_add2 = New Global.System.Data.DataColumn("company_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_add2)
            Me.columncompany_tel = New Global.System.Data.DataColumn("company_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_tel)
            Me.columncompany_fax = New Global.System.Data.DataColumn("company_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_fax)
            Me.columncompany_bank = New Global.System.Data.DataColumn("company_bank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bank)
            Me.columncompany_bankaccount_name = New Global.System.Data.DataColumn("company_bankaccount_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bankaccount_name)
            Me.columncompany_yubinaccount_no = New Global.System.Data.DataColumn("company_yubinaccount_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_yubinaccount_no)
            Me.columncompany_bankaccount_no = New Global.System.Data.DataColumn("company_bankaccount_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bankaccount_no)
            Me.columnhasusyori_kbn = New Global.System.Data.DataColumn("hasusyori_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasusyori_kbn)
            Me.columntax_rates = New Global.System.Data.DataColumn("tax_rates", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_rates)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columndaihyo_name = New Global.System.Data.DataColumn("daihyo_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaihyo_name)
            Me.columnlcd = New Global.System.Data.DataColumn("lcd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlcd)
            Me.columnrcd = New Global.System.Data.DataColumn("rcd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrcd)
            Me.columncolorcd = New Global.System.Data.DataColumn("colorcd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorcd)
            Me.columnini_dentype = New Global.System.Data.DataColumn("ini_dentype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnini_dentype)
            Me.columnCustomer_nyukin = New Global.System.Data.DataColumn("Customer_nyukin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_nyukin)
            Me.columnseason_dt = New Global.System.Data.DataColumn("season_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseason_dt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncompany_cd}, true))
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.Unique = true
            Me.columncompany_cd.MaxLength = 10
            Me.columncompany_name.MaxLength = 30
            Me.columncompany_zip.MaxLength = 8
            Me.columncompany_add1.MaxLength = 30
            Me.columncompany_add2.MaxLength = 30
            Me.columncompany_tel.MaxLength = 13
            Me.columncompany_fax.MaxLength = 13
            Me.columncompany_bank.MaxLength = 30
            Me.columncompany_bankaccount_name.MaxLength = 30
            Me.columncompany_yubinaccount_no.MaxLength = 12
            Me.columncompany_bankaccount_no.MaxLength = 7
            Me.columnhasusyori_kbn.MaxLength = 1
            Me.columndaihyo_name.MaxLength = 30
            Me.columnlcd.MaxLength = 50
            Me.columnrcd.MaxLength = 50
            Me.columnini_dentype.MaxLength = 3
            Me.columnCustomer_nyukin.MaxLength = 3
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Newm_companyRow() As m_companyRow
            Return CType(Me.NewRow,m_companyRow)
        End Function

    End Class

End Class
