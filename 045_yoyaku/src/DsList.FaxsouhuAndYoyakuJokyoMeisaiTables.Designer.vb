Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FAXSOUHUDataTable
        Inherits Global.System.Data.TypedTableBase(Of FAXSOUHURow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEIKYU_TELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEIKYU_TEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEIKYU_FAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEIKYU_FAX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEIKYU_NAME2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEIKYU_NAME2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KAISYA_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKAISYA_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KAISYA_ADD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKAISYA_ADD1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KAISYA_ADD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKAISYA_ADD2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KAISYA_TELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKAISYA_TEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KAISYA_FAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKAISYA_FAX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KENMEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKENMEI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HONBUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHONBUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEIKYU_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEIKYU_ID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FAXSOUHURow
            Get
                Return CType(Me.Rows(index),FAXSOUHURow)
            End Get
        End Property
        
        Public Event FAXSOUHURowChanging As FAXSOUHURowChangeEventHandler
        
        Public Event FAXSOUHURowChanged As FAXSOUHURowChangeEventHandler
        
        Public Event FAXSOUHURowDeleting As FAXSOUHURowChangeEventHandler
        
        Public Event FAXSOUHURowDeleted As FAXSOUHURowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFAXSOUHURow(ByVal row As FAXSOUHURow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFAXSOUHURow( _
                    ByVal SEIKYU_NAME As String,  _
                    ByVal SEIKYU_TEL As String,  _
                    ByVal SEIKYU_FAX As String,  _
                    ByVal SEIKYU_NAME2 As String,  _
                    ByVal KAISYA_NAME As String,  _
                    ByVal KAISYA_ADD1 As String,  _
                    ByVal KAISYA_ADD2 As String,  _
                    ByVal KAISYA_TEL As String,  _
                    ByVal KAISYA_FAX As String,  _
                    ByVal KENMEI As String,  _
                    ByVal HONBUN As String,  _
                    ByVal SEIKYU_ID As String) As FAXSOUHURow
            Dim rowFAXSOUHURow As FAXSOUHURow = CType(Me.NewRow,FAXSOUHURow)
            Dim columnValuesArray() As Object = New Object() {SEIKYU_NAME, SEIKYU_TEL, SEIKYU_FAX, SEIKYU_NAME2, KAISYA_NAME, KAISYA_ADD1, KAISYA_ADD2, KAISYA_TEL, KAISYA_FAX, KENMEI, HONBUN, Nothing, SEIKYU_ID}
            rowFAXSOUHURow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFAXSOUHURow)
            Return rowFAXSOUHURow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FAXSOUHUDataTable = CType(MyBase.Clone,FAXSOUHUDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FAXSOUHUDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSEIKYU_NAME = MyBase.Columns("SEIKYU_NAME")
            Me.columnSEIKYU_TEL = MyBase.Columns("SEIKYU_TEL")
            Me.columnSEIKYU_FAX = MyBase.Columns("SEIKYU_FAX")
            Me.columnSEIKYU_NAME2 = MyBase.Columns("SEIKYU_NAME2")
            Me.columnKAISYA_NAME = MyBase.Columns("KAISYA_NAME")
            Me.columnKAISYA_ADD1 = MyBase.Columns("KAISYA_ADD1")
            Me.columnKAISYA_ADD2 = MyBase.Columns("KAISYA_ADD2")
            Me.columnKAISYA_TEL = MyBase.Columns("KAISYA_TEL")
            Me.columnKAISYA_FAX = MyBase.Columns("KAISYA_FAX")
            Me.columnKENMEI = MyBase.Columns("KENMEI")
            Me.columnHONBUN = MyBase.Columns("HONBUN")
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEIKYU_ID = MyBase.Columns("SEIKYU_ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSEIKYU_NAME = New Global.System.Data.DataColumn("SEIKYU_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEIKYU_NAME)
            Me.columnSEIKYU_TEL = New Global.System.Data.DataColumn("SEIKYU_TEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEIKYU_TEL)
            Me.columnSEIKYU_FAX = New Global.System.Data.DataColumn("SEIKYU_FAX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEIKYU_FAX)
            Me.columnSEIKYU_NAME2 = New Global.System.Data.DataColumn("SEIKYU_NAME2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEIKYU_NAME2)
            Me.columnKAISYA_NAME = New Global.System.Data.DataColumn("KAISYA_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKAISYA_NAME)
            Me.columnKAISYA_ADD1 = New Global.System.Data.DataColumn("KAISYA_ADD1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKAISYA_ADD1)
            Me.columnKAISYA_ADD2 = New Global.System.Data.DataColumn("KAISYA_ADD2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKAISYA_ADD2)
            Me.columnKAISYA_TEL = New Global.System.Data.DataColumn("KAISYA_TEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKAISYA_TEL)
            Me.columnKAISYA_FAX = New Global.System.Data.DataColumn("KAISYA_FAX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKAISYA_FAX)
            Me.columnKENMEI = New Global.System.Data.DataColumn("KENMEI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKENMEI)
            Me.columnHONBUN = New Global.System.Data.DataColumn("HONBUN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHONBUN)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEIKYU_ID = New Global.System.Data.DataColumn("SEIKYU_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEIKYU_ID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, false))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFAXSOUHURow() As FAXSOUHURow
            Return CType(Me.NewRow,FAXSOUHURow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FAXSOUHURow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FAXSOUHURow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FAXSOUHURowChanged(Me, New FAXSOUHURowChangeEvent(CType(e.Row,FAXSOUHURow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FAXSOUHURowChanging(Me, New FAXSOUHURowChangeEvent(CType(e.Row,FAXSOUHURow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FAXSOUHURowDeleted(Me, New FAXSOUHURowChangeEvent(CType(e.Row,FAXSOUHURow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FAXSOUHURowDeleting(Me, New FAXSOUHURowChangeEvent(CType(e.Row,FAXSOUHURow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFAXSOUHURow(ByVal row As FAXSOUHURow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "FAXSOUHUDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class YoyakuJokyoMeisaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of YoyakuJokyoMeisaiRow)
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnirai_name As Global.System.Data.DataColumn
        
        Private columnrow_no As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columnSyohin_name As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka As Global.System.Data.DataColumn
        
        Private columnSyohin_su1 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount1 As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columnreserve_no As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "YoyakuJokyoMeisai"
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
        Public ReadOnly Property den_toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnden_toroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property row_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_tankaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_su1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_amount1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reserve_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreserve_no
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As YoyakuJokyoMeisaiRow
            Get
                Return CType(Me.Rows(index),YoyakuJokyoMeisaiRow)
            End Get
        End Property
        
        Public Event YoyakuJokyoMeisaiRowChanging As YoyakuJokyoMeisaiRowChangeEventHandler
        
        Public Event YoyakuJokyoMeisaiRowChanged As YoyakuJokyoMeisaiRowChangeEventHandler
        
        Public Event YoyakuJokyoMeisaiRowDeleting As YoyakuJokyoMeisaiRowChangeEventHandler
        
        Public Event YoyakuJokyoMeisaiRowDeleted As YoyakuJokyoMeisaiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddYoyakuJokyoMeisaiRow(ByVal row As YoyakuJokyoMeisaiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddYoyakuJokyoMeisaiRow( _
                    ByVal den_toroku_dt As Date,  _
                    ByVal Denno As Decimal,  _
                    ByVal sort_no As Decimal,  _
                    ByVal irai_name As String,  _
                    ByVal row_no As Decimal,  _
                    ByVal todoke_name As String,  _
                    ByVal Syohin_name As String,  _
                    ByVal Syohin_tanka As Decimal,  _
                    ByVal Syohin_su1 As Decimal,  _
                    ByVal Syohin_amount1 As Decimal,  _
                    ByVal company_name As String,  _
                    ByVal reserve_no As Decimal) As YoyakuJokyoMeisaiRow
            Dim rowYoyakuJokyoMeisaiRow As YoyakuJokyoMeisaiRow = CType(Me.NewRow,YoyakuJokyoMeisaiRow)
            Dim columnValuesArray() As Object = New Object() {den_toroku_dt, Denno, sort_no, irai_name, row_no, todoke_name, Syohin_name, Syohin_tanka, Syohin_su1, Syohin_amount1, company_name, reserve_no}
            rowYoyakuJokyoMeisaiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowYoyakuJokyoMeisaiRow)
            Return rowYoyakuJokyoMeisaiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As YoyakuJokyoMeisaiDataTable = CType(MyBase.Clone,YoyakuJokyoMeisaiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New YoyakuJokyoMeisaiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columnSyohin_name = MyBase.Columns("Syohin_name")
            Me.columnSyohin_tanka = MyBase.Columns("Syohin_tanka")
            Me.columnSyohin_su1 = MyBase.Columns("Syohin_su1")
            Me.columnSyohin_amount1 = MyBase.Columns("Syohin_amount1")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columnreserve_no = MyBase.Columns("reserve_no")
        End Sub
        
    End Class
    
End Class
