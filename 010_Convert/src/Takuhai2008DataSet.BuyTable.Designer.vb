Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BuyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
        Public ReadOnly Property Nyukin_StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNyukin_Status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_kozaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_koza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeisyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nyukin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property print_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprint_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property entry_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnentry_kbn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_print_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_print_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_print_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_print_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_reg_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_reg_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property bikoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_taisyo_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_taisyo_flg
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BuyRow
            Get
                Return CType(Me.Rows(index),BuyRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBuyRow(ByVal row As BuyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBuyRow( _
                    ByVal Denno As Decimal,  _
                    ByVal den_toroku_dt As Date,  _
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
                    ByVal Nyukin_Status As String,  _
                    ByVal Customer_name2 As String,  _
                    ByVal Customer_koza As String,  _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal keisyo As String,  _
                    ByVal nyukin_dt As Date,  _
                    ByVal print_flg As String,  _
                    ByVal entry_kbn As String,  _
                    ByVal parentm_companyRowByFK_Buy_m_company As m_companyRow,  _
                    ByVal seikyu_print_flg As String,  _
                    ByVal seikyu_print_dt As Date,  _
                    ByVal seikyu_no As Decimal,  _
                    ByVal seikyu_reg_dt As Date,  _
                    ByVal biko As String,  _
                    ByVal seikyu_taisyo_flg As String) As BuyRow
            Dim rowBuyRow As BuyRow = CType(Me.NewRow,BuyRow)
            Dim columnValuesArray() As Object = New Object() {Denno, den_toroku_dt, Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_keitai, Customer_email, Customer_nyukin, Customer_hurikomi, Customer_tyukai, toroku_dt, koshin_dt, Nyukin_Status, Customer_name2, Customer_koza, seikyu_cd, keisyo, nyukin_dt, print_flg, entry_kbn, Nothing, seikyu_print_flg, seikyu_print_dt, seikyu_no, seikyu_reg_dt, biko, seikyu_taisyo_flg}
            If (Not (parentm_companyRowByFK_Buy_m_company) Is Nothing) Then
                columnValuesArray(26) = parentm_companyRowByFK_Buy_m_company(0)
            End If
            rowBuyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBuyRow)
            Return rowBuyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDennoden_toroku_dtcompany_cd(ByVal Denno As Decimal, ByVal den_toroku_dt As Date, ByVal company_cd As String) As BuyRow
            Return CType(Me.Rows.Find(New Object() {Denno, den_toroku_dt, company_cd}),BuyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BuyDataTable = CType(MyBase.Clone,BuyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BuyDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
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
            Me.columnNyukin_Status = MyBase.Columns("Nyukin_Status")
            Me.columnCustomer_name2 = MyBase.Columns("Customer_name2")
            Me.columnCustomer_koza = MyBase.Columns("Customer_koza")
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columnnyukin_dt = MyBase.Columns("nyukin_dt")
            Me.columnprint_flg = MyBase.Columns("print_flg")
            Me.columnentry_kbn = MyBase.Columns("entry_kbn")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnseikyu_print_flg = MyBase.Columns("seikyu_print_flg")
            Me.columnseikyu_print_dt = MyBase.Columns("seikyu_print_dt")
            Me.columnseikyu_no = MyBase.Columns("seikyu_no")
            Me.columnseikyu_reg_dt = MyBase.Columns("seikyu_reg_dt")
            Me.columnbiko = MyBase.Columns("biko")
            Me.columnseikyu_taisyo_flg = MyBase.Columns("seikyu_taisyo_flg")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnCustomer_id = New Global.System.Data.DataColumn("Customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_id)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnCustomer_kana = New Global.System.Data.DataColumn("Customer_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_kana)
            Me.columnCustomer_zip = New Global.System.Data.DataColumn("Customer_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_zip)
            Me.columnCustomer_add1 = New Global.System.Data.DataColumn("Customer_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add1)
            Me.columnCustomer_add2 = New Global.System.Data.DataColumn("Customer_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add2)
            Me.columnCustomer_add3 = New Global.System.Data.DataColumn("Customer_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add3)
            Me.columnCustomer_tel = New Global.System.Data.DataColumn("Customer_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_tel)
            Me.columnCustomer_fax = New Global.System.Data.DataColumn("Customer_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_fax)
            Me.columnCustomer_keitai = New Global.System.Data.DataColumn("Customer_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_keitai)
            Me.columnCustomer_email = New Global.System.Data.DataColumn("Customer_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_email)
            Me.columnCustomer_nyukin = New Global.System.Data.DataColumn("Customer_nyukin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_nyukin)
            Me.columnCustomer_hurikomi = New Global.System.Data.DataColumn("Customer_hurikomi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_hurikomi)
            Me.columnCustomer_tyukai = New Global.System.Data.DataColumn("Customer_tyukai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_tyukai)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columnNyukin_Status = New Global.System.Data.DataColumn("Nyukin_Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNyukin_Status)
            Me.columnCustomer_name2 = New Global.System.Data.DataColumn("Customer_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name2)
            Me.columnCustomer_koza = New Global.System.Data.DataColumn("Customer_koza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_koza)
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_cd)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeisyo)
            Me.columnnyukin_dt = New Global.System.Data.DataColumn("nyukin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_dt)
            Me.columnprint_flg = New Global.System.Data.DataColumn("print_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_flg)
            Me.columnentry_kbn = New Global.System.Data.DataColumn("entry_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnentry_kbn)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnseikyu_print_flg = New Global.System.Data.DataColumn("seikyu_print_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_print_flg)
            Me.columnseikyu_print_dt = New Global.System.Data.DataColumn("seikyu_print_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_print_dt)
            Me.columnseikyu_no = New Global.System.Data.DataColumn("seikyu_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_no)
            Me.columnseikyu_reg_dt = New Global.System.Data.DataColumn("seikyu_reg_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_reg_dt)
            Me.columnbiko = New Global.System.Data.DataColumn("biko", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko)
            Me.columnseikyu_taisyo_flg = New Global.System.Data.DataColumn("seikyu_taisyo_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_taisyo_flg)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDenno, Me.columnden_toroku_dt, Me.columncompany_cd}, true))
            Me.columnDenno.AllowDBNull = false
            Me.columnden_toroku_dt.AllowDBNull = false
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
            Me.columnNyukin_Status.MaxLength = 2
            Me.columnCustomer_name2.MaxLength = 50
            Me.columnCustomer_koza.MaxLength = 50
            Me.columnkeisyo.MaxLength = 3
            Me.columnprint_flg.MaxLength = 1
            Me.columnentry_kbn.MaxLength = 1
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnseikyu_print_flg.MaxLength = 1
            Me.columnbiko.MaxLength = 50
            Me.columnseikyu_taisyo_flg.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBuyRow() As BuyRow
            Return CType(Me.NewRow,BuyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BuyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BuyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BuyRowChanged(Me, New BuyRowChangeEvent(CType(e.Row,BuyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BuyRowChanging(Me, New BuyRowChangeEvent(CType(e.Row,BuyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BuyRowDeleted(Me, New BuyRowChangeEvent(CType(e.Row,BuyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BuyRowDeleting(Me, New BuyRowChangeEvent(CType(e.Row,BuyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBuyRow(ByVal row As BuyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Takuhai2008DataSet = New Takuhai2008DataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BuyDataTable"
            type.Attributes.Add(attribute2)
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
    
End Class
