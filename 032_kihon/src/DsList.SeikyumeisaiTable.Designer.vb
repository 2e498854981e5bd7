Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SeikyumeisaiDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyumeisaiRowDeleted As SeikyumeisaiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSeikyumeisaiRow(ByVal row As SeikyumeisaiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSeikyumeisaiRow( _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal SeikyuCd As String,  _
                    ByVal SeikyuName1 As String,  _
                    ByVal SeikyuZip As String,  _
                    ByVal SeikyuAdd1 As String,  _
                    ByVal SeikyuAdd2 As String,  _
                    ByVal SeikyuTel As String,  _
                    ByVal SeikyuName2 As String,  _
                    ByVal CompanyName As String,  _
                    ByVal CompanyZip As String,  _
                    ByVal CompanyAdd1 As String,  _
                    ByVal CompanyAdd2 As String,  _
                    ByVal CompanyTel As String,  _
                    ByVal BankName As String,  _
                    ByVal AccountName As String,  _
                    ByVal YubinAccountNo As String,  _
                    ByVal AccountNo As String,  _
                    ByVal DaihyoName As String,  _
                    ByVal HasouDt As Date,  _
                    ByVal TodokeId As Decimal,  _
                    ByVal TodokeName As String,  _
                    ByVal SyohinId As String,  _
                    ByVal SyohinName As String,  _
                    ByVal SyohinSu As Decimal,  _
                    ByVal SyohinTanka As Decimal,  _
                    ByVal SyohinAmount As Decimal,  _
                    ByVal Denno As Decimal,  _
                    ByVal SortNo As Decimal,  _
                    ByVal YubinAccountName As String,  _
                    ByVal BankBranchName As String,  _
                    ByVal tax As Decimal) As SeikyumeisaiRow
            Dim rowSeikyumeisaiRow As SeikyumeisaiRow = CType(Me.NewRow,SeikyumeisaiRow)
            Dim columnValuesArray() As Object = New Object() {seikyu_cd, SeikyuCd, SeikyuName1, SeikyuZip, SeikyuAdd1, SeikyuAdd2, SeikyuTel, SeikyuName2, CompanyName, CompanyZip, CompanyAdd1, CompanyAdd2, CompanyTel, BankName, AccountName, YubinAccountNo, AccountNo, DaihyoName, HasouDt, TodokeId, TodokeName, SyohinId, SyohinName, SyohinSu, SyohinTanka, SyohinAmount, Denno, SortNo, YubinAccountName, BankBranchName, tax}
            rowSeikyumeisaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSeikyumeisaiRow)
            Return rowSeikyumeisaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SeikyumeisaiDataTable = CType(MyBase.Clone,SeikyumeisaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SeikyumeisaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnSeikyuCd = MyBase.Columns("SeikyuCd")
            Me.columnSeikyuName1 = MyBase.Columns("SeikyuName1")
            Me.columnSeikyuZip = MyBase.Columns("SeikyuZip")
            Me.columnSeikyuAdd1 = MyBase.Columns("SeikyuAdd1")
            Me.columnSeikyuAdd2 = MyBase.Columns("SeikyuAdd2")
            Me.columnSeikyuTel = MyBase.Columns("SeikyuTel")
            Me.columnSeikyuName2 = MyBase.Columns("SeikyuName2")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnCompanyZip = MyBase.Columns("CompanyZip")
            Me.columnCompanyAdd1 = MyBase.Columns("CompanyAdd1")
            Me.columnCompanyAdd2 = MyBase.Columns("CompanyAdd2")
            Me.columnCompanyTel = MyBase.Columns("CompanyTel")
            Me.columnBankName = MyBase.Columns("BankName")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnYubinAccountNo = MyBase.Columns("YubinAccountNo")
            Me.columnAccountNo = MyBase.Columns("AccountNo")
            Me.columnDaihyoName = MyBase.Columns("DaihyoName")
            Me.columnHasouDt = MyBase.Columns("HasouDt")
            Me.columnTodokeId = MyBase.Columns("TodokeId")
            Me.columnTodokeName = MyBase.Columns("TodokeName")
            Me.columnSyohinId = MyBase.Columns("SyohinId")
            Me.columnSyohinName = MyBase.Columns("SyohinName")
            Me.columnSyohinSu = MyBase.Columns("SyohinSu")
            Me.columnSyohinTanka = MyBase.Columns("SyohinTanka")
            Me.columnSyohinAmount = MyBase.Columns("SyohinAmount")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnSortNo = MyBase.Columns("SortNo")
            Me.columnYubinAccountName = MyBase.Columns("YubinAccountName")
            Me.columnBankBranchName = MyBase.Columns("BankBranchName")
            Me.columntax = MyBase.Columns("tax")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_cd)
            Me.columnSeikyuCd = New Global.System.Data.DataColumn("SeikyuCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuCd)
            Me.columnSeikyuName1 = New Global.System.Data.DataColumn("SeikyuName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuName1)
            Me.columnSeikyuZip = New Global.System.Data.DataColumn("SeikyuZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuZip)
            Me.columnSeikyuAdd1 = New Global.System.Data.DataColumn("SeikyuAdd1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuAdd1)
            Me.columnSeikyuAdd2 = New Global.System.Data.DataColumn("SeikyuAdd2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuAdd2)
            Me.columnSeikyuTel = New Global.System.Data.DataColumn("SeikyuTel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuTel)
            Me.columnSeikyuName2 = New Global.System.Data.DataColumn("SeikyuName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuName2)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnCompanyZip = New Global.System.Data.DataColumn("CompanyZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyZip)
            Me.columnCompanyAdd1 = New Global.System.Data.DataColumn("CompanyAdd1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyAdd1)
            Me.columnCompanyAdd2 = New Global.System.Data.DataColumn("CompanyAdd2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyAdd2)
            Me.columnCompanyTel = New Global.System.Data.DataColumn("CompanyTel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyTel)
            Me.columnBankName = New Global.System.Data.DataColumn("BankName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankName)
            Me.columnAccountName = New Global.System.Data.DataColumn("AccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountName)
            Me.columnYubinAccountNo = New Global.System.Data.DataColumn("YubinAccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYubinAccountNo)
            Me.columnAccountNo = New Global.System.Data.DataColumn("AccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNo)
            Me.columnDaihyoName = New Global.System.Data.DataColumn("DaihyoName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaihyoName)
            Me.columnHasouDt = New Global.System.Data.DataColumn("HasouDt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasouDt)
            Me.columnTodokeId = New Global.System.Data.DataColumn("TodokeId", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTodokeId)
            Me.columnTodokeName = New Global.System.Data.DataColumn("TodokeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTodokeName)
            Me.columnSyohinId = New Global.System.Data.DataColumn("SyohinId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohinId)
            Me.columnSyohinName = New Global.System.Data.DataColumn("SyohinName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohinName)
            Me.columnSyohinSu = New Global.System.Data.DataColumn("SyohinSu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohinSu)
            Me.columnSyohinTanka = New Global.System.Data.DataColumn("SyohinTanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohinTanka)
            Me.columnSyohinAmount = New Global.System.Data.DataColumn("SyohinAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohinAmount)
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnSortNo = New Global.System.Data.DataColumn("SortNo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortNo)
            Me.columnYubinAccountName = New Global.System.Data.DataColumn("YubinAccountName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYubinAccountName)
            Me.columnBankBranchName = New Global.System.Data.DataColumn("BankBranchName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankBranchName)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
            Me.columnSeikyuCd.ReadOnly = true
            Me.columnSeikyuCd.MaxLength = 4000
            Me.columnSeikyuName1.ReadOnly = true
            Me.columnSeikyuName1.MaxLength = 56
            Me.columnSeikyuZip.ReadOnly = true
            Me.columnSeikyuZip.MaxLength = 16
            Me.columnSeikyuAdd1.ReadOnly = true
            Me.columnSeikyuAdd1.MaxLength = 100
            Me.columnSeikyuAdd2.MaxLength = 50
            Me.columnSeikyuTel.ReadOnly = true
            Me.columnSeikyuTel.MaxLength = 15
            Me.columnSeikyuName2.MaxLength = 50
            Me.columnCompanyName.MaxLength = 30
            Me.columnCompanyZip.ReadOnly = true
            Me.columnCompanyZip.MaxLength = 17
            Me.columnCompanyAdd1.MaxLength = 30
            Me.columnCompanyAdd2.MaxLength = 30
            Me.columnCompanyTel.ReadOnly = true
            Me.columnCompanyTel.MaxLength = 35
            Me.columnBankName.ReadOnly = true
            Me.columnBankName.MaxLength = 30
            Me.columnAccountName.ReadOnly = true
            Me.columnAccountName.MaxLength = 30
            Me.columnYubinAccountNo.ReadOnly = true
            Me.columnYubinAccountNo.MaxLength = 13
            Me.columnAccountNo.ReadOnly = true
            Me.columnAccountNo.MaxLength = 7
            Me.columnDaihyoName.MaxLength = 30
            Me.columnHasouDt.AllowDBNull = false
            Me.columnTodokeName.ReadOnly = true
            Me.columnTodokeName.MaxLength = 55
            Me.columnSyohinId.MaxLength = 13
            Me.columnSyohinName.MaxLength = 50
            Me.columnSyohinSu.ReadOnly = true
            Me.columnSyohinAmount.ReadOnly = true
            Me.columnDenno.AllowDBNull = false
            Me.columnYubinAccountName.ReadOnly = true
            Me.columnYubinAccountName.MaxLength = 30
            Me.columnBankBranchName.ReadOnly = true
            Me.columnBankBranchName.MaxLength = 30
            Me.columntax.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSeikyumeisaiRow() As SeikyumeisaiRow
            Return CType(Me.NewRow,SeikyumeisaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SeikyumeisaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SeikyumeisaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SeikyumeisaiRowChangedEvent) Is Nothing) Then
                RaiseEvent SeikyumeisaiRowChanged(Me, New SeikyumeisaiRowChangeEvent(CType(e.Row,SeikyumeisaiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SeikyumeisaiRowChangingEvent) Is Nothing) Then
                RaiseEvent SeikyumeisaiRowChanging(Me, New SeikyumeisaiRowChangeEvent(CType(e.Row,SeikyumeisaiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SeikyumeisaiRowDeletedEvent) Is Nothing) Then
                RaiseEvent SeikyumeisaiRowDeleted(Me, New SeikyumeisaiRowChangeEvent(CType(e.Row,SeikyumeisaiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SeikyumeisaiRowDeletingEvent) Is Nothing) Then
                RaiseEvent SeikyumeisaiRowDeleting(Me, New SeikyumeisaiRowChangeEvent(CType(e.Row,SeikyumeisaiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSeikyumeisaiRow(ByVal row As SeikyumeisaiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsList = New DsList()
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
            attribute2.FixedValue = "SeikyumeisaiDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class IraiTodokeMeiboRow
        Inherits Global.System.Data.DataRow
        
        Private tableIraiTodokeMeibo As IraiTodokeMeiboDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIraiTodokeMeibo = CType(Me.Table,IraiTodokeMeiboDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_di() As Decimal
            Get
                Return CType(Me(Me.tableIraiTodokeMeibo.irai_diColumn),Decimal)
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_diColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_tyukai() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_tyukaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_tyukai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_tyukaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_memo() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_memoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_memo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_memoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_memo2() As String
            Get
                Try 
                    Return CType(Me(Me.tableIraiTodokeMeibo.irai_memo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'IraiTodokeMeibo' にある列 'irai_memo2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableIraiTodokeMeibo.irai_memo2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
