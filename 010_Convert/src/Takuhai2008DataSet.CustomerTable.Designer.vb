Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CombinationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CombinationRowDeletingEvent) Is Nothing) Then
                RaiseEvent CombinationRowDeleting(Me, New CombinationRowChangeEvent(CType(e.Row,CombinationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCombinationRow(ByVal row As CombinationRow)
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
            attribute2.FixedValue = "CombinationDataTable"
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
    Partial Public Class CustomerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
        
        Private columnini_dentype As Global.System.Data.DataColumn
        
        Private columnsyohin_id As Global.System.Data.DataColumn
        
        Private columnCustomer_name2 As Global.System.Data.DataColumn
        
        Private columnsend_flg As Global.System.Data.DataColumn
        
        Private columnreceive_flg As Global.System.Data.DataColumn
        
        Private columnhasusyori_kbn As Global.System.Data.DataColumn
        
        Private columnseikyu_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_flg As Global.System.Data.DataColumn
        
        Private columnkeisyo As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_dts As Global.System.Data.DataColumn
        
        Private columnseikyu_dte As Global.System.Data.DataColumn
        
        Private columnsyohin_su As Global.System.Data.DataColumn
        
        Private columnsoryo As Global.System.Data.DataColumn
        
        Private columnnosi As Global.System.Data.DataColumn
        
        Private columnnosiprn As Global.System.Data.DataColumn
        
        Private columncust_bunrui As Global.System.Data.DataColumn
        
        Private columnsyohin_id2 As Global.System.Data.DataColumn
        
        Private columnsyohin_su2 As Global.System.Data.DataColumn
        
        Private columnsyohin_id3 As Global.System.Data.DataColumn
        
        Private columnsyohin_su3 As Global.System.Data.DataColumn
        
        Private columncust_memo As Global.System.Data.DataColumn
        
        Private columnnon_search_flg As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Customer"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_keitai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_nyukinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_nyukin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_hurikomiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_hurikomi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_tyukaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_tyukai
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
        Public ReadOnly Property ini_dentypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnini_dentype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property send_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsend_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property receive_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceive_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasusyori_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasusyori_kbn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeisyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_dtsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_dts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_dteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_dte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_suColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_su
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property soryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nosiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nosiprnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosiprn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cust_bunruiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncust_bunrui
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_id2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_su2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_su2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_id3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_su3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_su3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cust_memoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncust_memo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property non_search_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnon_search_flg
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CustomerRow
            Get
                Return CType(Me.Rows(index),CustomerRow)
            End Get
        End Property
        
        Public Event CustomerRowChanging As CustomerRowChangeEventHandler
        
        Public Event CustomerRowChanged As CustomerRowChangeEventHandler
        
        Public Event CustomerRowDeleting As CustomerRowChangeEventHandler
        
        Public Event CustomerRowDeleted As CustomerRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCustomerRow(ByVal row As CustomerRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCustomerRow( _
                    ByVal Customer_id As Decimal,  _
                    ByVal Customer_name As String,  _
                    ByVal Customer_kana As String,  _
                    ByVal Customer_zip As String,  _
                    ByVal Customer_add1 As String,  _
                    ByVal Customer_add2 As String,  _
                    ByVal Customer_add3 As String,  _
                    ByVal Customer_tel As String,  _
                    ByVal Customer_fax As String,  _
                    ByVal Customer_keitai As String,  _
                    ByVal Customer_email As String,  _
                    ByVal Customer_nyukin As String,  _
                    ByVal Customer_hurikomi As String,  _
                    ByVal Customer_tyukai As String,  _
                    ByVal toroku_dt As Date,  _
                    ByVal koshin_dt As Date,  _
                    ByVal ini_dentype As String,  _
                    ByVal syohin_id As String,  _
                    ByVal Customer_name2 As String,  _
                    ByVal send_flg As String,  _
                    ByVal receive_flg As String,  _
                    ByVal hasusyori_kbn As String,  _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal seikyu_flg As String,  _
                    ByVal keisyo As String,  _
                    ByVal parentm_companyRowByFK_Customer_m_company As m_companyRow,  _
                    ByVal seikyu_dts As Date,  _
                    ByVal seikyu_dte As Date,  _
                    ByVal syohin_su As Decimal,  _
                    ByVal soryo As Decimal,  _
                    ByVal nosi As String,  _
                    ByVal nosiprn As String,  _
                    ByVal cust_bunrui As String,  _
                    ByVal syohin_id2 As String,  _
                    ByVal syohin_su2 As Decimal,  _
                    ByVal syohin_id3 As String,  _
                    ByVal syohin_su3 As Decimal,  _
                    ByVal cust_memo As String,  _
                    ByVal non_search_flg As String) As CustomerRow
            Dim rowCustomerRow As CustomerRow = CType(Me.NewRow,CustomerRow)
            Dim columnValuesArray() As Object = New Object() {Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_keitai, Customer_email, Customer_nyukin, Customer_hurikomi, Customer_tyukai, toroku_dt, koshin_dt, ini_dentype, syohin_id, Customer_name2, send_flg, receive_flg, hasusyori_kbn, seikyu_cd, seikyu_flg, keisyo, Nothing, seikyu_dts, seikyu_dte, syohin_su, soryo, nosi, nosiprn, cust_bunrui, syohin_id2, syohin_su2, syohin_id3, syohin_su3, cust_memo, non_search_flg}
            If (Not (parentm_companyRowByFK_Customer_m_company) Is Nothing) Then
                columnValuesArray(25) = parentm_companyRowByFK_Customer_m_company(0)
            End If
            rowCustomerRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCustomerRow)
            Return rowCustomerRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCustomer_idcompany_cd(ByVal Customer_id As Decimal, ByVal company_cd As String) As CustomerRow
            Return CType(Me.Rows.Find(New Object() {Customer_id, company_cd}),CustomerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CustomerDataTable = CType(MyBase.Clone,CustomerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CustomerDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCustomer_id = MyBase.Columns("Customer_id")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnCustomer_kana = MyBase.Columns("Customer_kana")
            Me.columnCustomer_zip = MyBase.Columns("Customer_zip")
            Me.columnCustomer_add1 = MyBase.Columns("Customer_add1")
            Me.columnCustomer_add2 = MyBase.Columns("Customer_add2")
            Me.columnCustomer_add3 = MyBase.Columns("Customer_add3")
            Me.columnCustomer_tel = MyBase.Columns("Customer_tel")
            Me.columnCustomer_fax = MyBase.Columns("Customer_fax")
            Me.columnCustomer_keitai = MyBase.Columns("Customer_keitai")
            Me.columnCustomer_email = MyBase.Columns("Customer_email")
            Me.columnCustomer_nyukin = MyBase.Columns("Customer_nyukin")
            Me.columnCustomer_hurikomi = MyBase.Columns("Customer_hurikomi")
            Me.columnCustomer_tyukai = MyBase.Columns("Customer_tyukai")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columnini_dentype = MyBase.Columns("ini_dentype")
            Me.columnsyohin_id = MyBase.Columns("syohin_id")
            Me.columnCustomer_name2 = MyBase.Columns("Customer_name2")
            Me.columnsend_flg = MyBase.Columns("send_flg")
            Me.columnreceive_flg = MyBase.Columns("receive_flg")
            Me.columnhasusyori_kbn = MyBase.Columns("hasusyori_kbn")
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnseikyu_flg = MyBase.Columns("seikyu_flg")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnseikyu_dts = MyBase.Columns("seikyu_dts")
            Me.columnseikyu_dte = MyBase.Columns("seikyu_dte")
            Me.columnsyohin_su = MyBase.Columns("syohin_su")
            Me.columnsoryo = MyBase.Columns("soryo")
            Me.columnnosi = MyBase.Columns("nosi")
            Me.columnnosiprn = MyBase.Columns("nosiprn")
            Me.columncust_bunrui = MyBase.Columns("cust_bunrui")
            Me.columnsyohin_id2 = MyBase.Columns("syohin_id2")
            Me.columnsyohin_su2 = MyBase.Columns("syohin_su2")
            Me.columnsyohin_id3 = MyBase.Columns("syohin_id3")
            Me.columnsyohin_su3 = MyBase.Columns("syohin_su3")
            Me.columncust_memo = MyBase.Columns("cust_memo")
            Me.columnnon_search_flg = MyBase.Columns("non_search_flg")
        End Sub
        
    End Class
    
End Class
