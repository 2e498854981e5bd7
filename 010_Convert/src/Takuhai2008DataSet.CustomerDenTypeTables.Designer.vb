Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CustomerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCustomer_id = New Global.System.Data.DataColumn("Customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_id)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_name)
            Me.columnCustomer_kana = New Global.System.Data.DataColumn("Customer_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_kana)
            Me.columnCustomer_zip = New Global.System.Data.DataColumn("Customer_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_zip)
            Me.columnCustomer_add1 = New Global.System.Data.DataColumn("Customer_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_add1)
            Me.columnCustomer_add2 = New Global.System.Data.DataColumn("Customer_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_add2)
            Me.columnCustomer_add3 = New Global.System.Data.DataColumn("Customer_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_add3)
            Me.columnCustomer_tel = New Global.System.Data.DataColumn("Customer_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_tel)
            Me.columnCustomer_fax = New Global.System.Data.DataColumn("Customer_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_fax)
            Me.columnCustomer_keitai = New Global.System.Data.DataColumn("Customer_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_keitai)
            Me.columnCustomer_email = New Global.System.Data.DataColumn("Customer_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_email)
            Me.columnCustomer_nyukin = New Global.System.Data.DataColumn("Customer_nyukin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_nyukin)
            Me.columnCustomer_hurikomi = New Global.System.Data.DataColumn("Customer_hurikomi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_hurikomi)
            Me.columnCustomer_tyukai = New Global.System.Data.DataColumn("Customer_tyukai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_tyukai)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnkoshin_dt)
            Me.columnini_dentype = New Global.System.Data.DataColumn("ini_dentype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnini_dentype)
            Me.columnsyohin_id = New Global.System.Data.DataColumn("syohin_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsyohin_id)
            Me.columnCustomer_name2 = New Global.System.Data.DataColumn("Customer_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomer_name2)
            Me.columnsend_flg = New Global.System.Data.DataColumn("send_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsend_flg)
            Me.columnreceive_flg = New Global.System.Data.DataColumn("receive_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnreceive_flg)
            Me.columnhasusyori_kbn = New Global.System.Data.DataColumn("hasusyori_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnhasusyori_kbn)
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnseikyu_cd)
            Me.columnseikyu_flg = New Global.System.Data.DataColumn("seikyu_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnseikyu_flg)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnkeisyo)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncompany_cd)
            Me.columnseikyu_dts = New Global.System.Data.DataColumn("seikyu_dts", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnseikyu_dts)
            Me.columnseikyu_dte = New Global.System.Data.DataColumn("seikyu_dte", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnseikyu_dte)
            Me.columnsyohin_su = New Global.System.Data.DataColumn("syohin_su", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsyohin_su)
            Me.columnsoryo = New Global.System.Data.DataColumn("soryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsoryo)
            Me.columnnosi = New Global.System.Data.DataColumn("nosi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnosi)
            Me.columnnosiprn = New Global.System.Data.DataColumn("nosiprn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnosiprn)
            Me.columncust_bunrui = New Global.System.Data.DataColumn("cust_bunrui", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncust_bunrui)
            Me.columnsyohin_id2 = New Global.System.Data.DataColumn("syohin_id2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsyohin_id2)
            Me.columnsyohin_su2 = New Global.System.Data.DataColumn("syohin_su2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsyohin_su2)
            Me.columnsyohin_id3 = New Global.System.Data.DataColumn("syohin_id3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsyohin_id3)
            Me.columnsyohin_su3 = New Global.System.Data.DataColumn("syohin_su3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnsyohin_su3)
            Me.columncust_memo = New Global.System.Data.DataColumn("cust_memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columncust_memo)
            Me.columnnon_search_flg = New Global.System.Data.DataColumn("non_search_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnon_search_flg)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCustomer_id, Me.columncompany_cd}, true))
            Me.columnCustomer_id.AllowDBNull = false
            Me.columnCustomer_name.MaxLength = 50
            Me.columnCustomer_kana.MaxLength = 50
            Me.columnCustomer_zip.MaxLength = 7
            Me.columnCustomer_add1.MaxLength = 50
            Me.columnCustomer_add2.MaxLength = 50
            Me.columnCustomer_add3.MaxLength = 50
            Me.columnCustomer_tel.MaxLength = 15
            Me.columnCustomer_fax.MaxLength = 15
            Me.columnCustomer_keitai.MaxLength = 15
            Me.columnCustomer_email.MaxLength = 50
            Me.columnCustomer_nyukin.MaxLength = 3
            Me.columnCustomer_hurikomi.MaxLength = 50
            Me.columnCustomer_tyukai.MaxLength = 50
            Me.columnini_dentype.MaxLength = 3
            Me.columnsyohin_id.MaxLength = 13
            Me.columnCustomer_name2.MaxLength = 50
            Me.columnsend_flg.MaxLength = 1
            Me.columnreceive_flg.MaxLength = 1
            Me.columnhasusyori_kbn.MaxLength = 1
            Me.columnseikyu_flg.MaxLength = 1
            Me.columnkeisyo.MaxLength = 3
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnnosi.MaxLength = 50
            Me.columnnosiprn.MaxLength = 1
            Me.columncust_bunrui.MaxLength = 30
            Me.columnsyohin_id2.MaxLength = 13
            Me.columnsyohin_id3.MaxLength = 13
            Me.columncust_memo.MaxLength = 200
            Me.columnnon_search_flg.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCustomerRow() As CustomerRow
            Return CType(Me.NewRow,CustomerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CustomerRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CustomerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CustomerRowChangedEvent) Is Nothing) Then
                RaiseEvent CustomerRowChanged(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CustomerRowChangingEvent) Is Nothing) Then
                RaiseEvent CustomerRowChanging(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CustomerRowDeletedEvent) Is Nothing) Then
                RaiseEvent CustomerRowDeleted(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CustomerRowDeletingEvent) Is Nothing) Then
                RaiseEvent CustomerRowDeleting(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCustomerRow(ByVal row As CustomerRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "CustomerDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DenTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columndentype As Global.System.Data.DataColumn
        
        Private columndenname As Global.System.Data.DataColumn
        
        Private columnhyoji_flg As Global.System.Data.DataColumn
        
        Private columnleft_margin As Global.System.Data.DataColumn
        
        Private columntop_margin As Global.System.Data.DataColumn
        
        Private columndefault_printer As Global.System.Data.DataColumn
        
        Private columntoroku_dt As Global.System.Data.DataColumn
        
        Private columnkoshin_dt As Global.System.Data.DataColumn
        
        Private columnpapersizeno As Global.System.Data.DataColumn
        
        Private columnprtname As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnprnport As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columndenflg As Global.System.Data.DataColumn
        
        Private columngyosya_cd As Global.System.Data.DataColumn
        
        Private columnkoguti_flg As Global.System.Data.DataColumn
        
        Private columnsyoki_flg As Global.System.Data.DataColumn
        
        Private columndentype_koguti As Global.System.Data.DataColumn
        
        Private columnhelp_keyword As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DenType"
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
        Public ReadOnly Property dentypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndentype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dennameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndenname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hyoji_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhyoji_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property left_marginColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnleft_margin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property top_marginColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntop_margin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property default_printerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndefault_printer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntoroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property koshin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkoshin_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property papersizenoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpapersizeno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property prtnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprtname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property prnportColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprnport
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property denflgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndenflg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property gyosya_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngyosya_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property koguti_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkoguti_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syoki_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyoki_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dentype_kogutiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndentype_koguti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property help_keywordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhelp_keyword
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DenTypeRow
            Get
                Return CType(Me.Rows(index),DenTypeRow)
            End Get
        End Property
        
        Public Event DenTypeRowChanging As DenTypeRowChangeEventHandler
        
        Public Event DenTypeRowChanged As DenTypeRowChangeEventHandler
        
        Public Event DenTypeRowDeleting As DenTypeRowChangeEventHandler
        
        Public Event DenTypeRowDeleted As DenTypeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDenTypeRow(ByVal row As DenTypeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDenTypeRow( _
                    ByVal dentype As String,  _
                    ByVal denname As String,  _
                    ByVal hyoji_flg As String,  _
                    ByVal left_margin As Decimal,  _
                    ByVal top_margin As Decimal,  _
                    ByVal default_printer As String,  _
                    ByVal toroku_dt As Date,  _
                    ByVal koshin_dt As Date,  _
                    ByVal papersizeno As Decimal,  _
                    ByVal prtname As String,  _
                    ByVal sort_no As Decimal,  _
                    ByVal prnport As String,  _
                    ByVal parentm_companyRowByFK_DenType_m_company As m_companyRow,  _
                    ByVal denflg As String,  _
                    ByVal gyosya_cd As String,  _
                    ByVal koguti_flg As String,  _
                    ByVal syoki_flg As String,  _
                    ByVal dentype_koguti As String,  _
                    ByVal help_keyword As String) As DenTypeRow
            Dim rowDenTypeRow As DenTypeRow = CType(Me.NewRow,DenTypeRow)
            Dim columnValuesArray() As Object = New Object() {dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, toroku_dt, koshin_dt, papersizeno, prtname, sort_no, prnport, Nothing, denflg, gyosya_cd, koguti_flg, syoki_flg, dentype_koguti, help_keyword}
            If (Not (parentm_companyRowByFK_DenType_m_company) Is Nothing) Then
                columnValuesArray(12) = parentm_companyRowByFK_DenType_m_company(0)
            End If
            rowDenTypeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDenTypeRow)
            Return rowDenTypeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBydentypecompany_cd(ByVal dentype As String, ByVal company_cd As String) As DenTypeRow
            Return CType(Me.Rows.Find(New Object() {dentype, company_cd}),DenTypeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DenTypeDataTable = CType(MyBase.Clone,DenTypeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DenTypeDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columndentype = MyBase.Columns("dentype")
            Me.columndenname = MyBase.Columns("denname")
            Me.columnhyoji_flg = MyBase.Columns("hyoji_flg")
            Me.columnleft_margin = MyBase.Columns("left_margin")
            Me.columntop_margin = MyBase.Columns("top_margin")
            Me.columndefault_printer = MyBase.Columns("default_printer")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columnpapersizeno = MyBase.Columns("papersizeno")
            Me.columnprtname = MyBase.Columns("prtname")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnprnport = MyBase.Columns("prnport")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columndenflg = MyBase.Columns("denflg")
            Me.columngyosya_cd = MyBase.Columns("gyosya_cd")
            Me.columnkoguti_flg = MyBase.Columns("koguti_flg")
            Me.columnsyoki_flg = MyBase.Columns("syoki_flg")
            Me.columndentype_koguti = MyBase.Columns("dentype_koguti")
            Me.columnhelp_keyword = MyBase.Columns("help_keyword")
        End Sub
        
    End Class
    
End Class
