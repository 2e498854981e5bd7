Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class YoyakuJokyoMeisaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of YoyakuJokyoMeisaiRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
            Me.columnrow_no = New Global.System.Data.DataColumn("row_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_no)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columnSyohin_name = New Global.System.Data.DataColumn("Syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_name)
            Me.columnSyohin_tanka = New Global.System.Data.DataColumn("Syohin_tanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka)
            Me.columnSyohin_su1 = New Global.System.Data.DataColumn("Syohin_su1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su1)
            Me.columnSyohin_amount1 = New Global.System.Data.DataColumn("Syohin_amount1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount1)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columnreserve_no = New Global.System.Data.DataColumn("reserve_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreserve_no)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewYoyakuJokyoMeisaiRow() As YoyakuJokyoMeisaiRow
            Return CType(Me.NewRow,YoyakuJokyoMeisaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New YoyakuJokyoMeisaiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(YoyakuJokyoMeisaiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent YoyakuJokyoMeisaiRowChanged(Me, New YoyakuJokyoMeisaiRowChangeEvent(CType(e.Row,YoyakuJokyoMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent YoyakuJokyoMeisaiRowChanging(Me, New YoyakuJokyoMeisaiRowChangeEvent(CType(e.Row,YoyakuJokyoMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent YoyakuJokyoMeisaiRowDeleted(Me, New YoyakuJokyoMeisaiRowChangeEvent(CType(e.Row,YoyakuJokyoMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent YoyakuJokyoMeisaiRowDeleting(Me, New YoyakuJokyoMeisaiRowChangeEvent(CType(e.Row,YoyakuJokyoMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveYoyakuJokyoMeisaiRow(ByVal row As YoyakuJokyoMeisaiRow)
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
            attribute2.FixedValue = "YoyakuJokyoMeisaiDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DtYoyakuMeisaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableDtYoyakuMeisai As DtYoyakuMeisaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDtYoyakuMeisai = CType(Me.Table,DtYoyakuMeisaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableDtYoyakuMeisai.syohin_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DtYoyakuMeisai' にある列 'syohin_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.syohin_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property haitatsu_yotei_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDtYoyakuMeisai.haitatsu_yotei_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DtYoyakuMeisai' にある列 'haitatsu_yotei_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.haitatsu_yotei_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reserve_no() As Decimal
            Get
                Return CType(Me(Me.tableDtYoyakuMeisai.reserve_noColumn),Decimal)
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.reserve_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property irai_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDtYoyakuMeisai.irai_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DtYoyakuMeisai' にある列 'irai_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.irai_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDtYoyakuMeisai.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DtYoyakuMeisai' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableDtYoyakuMeisai.Customer_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DtYoyakuMeisai' にある列 'Customer_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.Customer_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDtYoyakuMeisai.syohin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DtYoyakuMeisai' にある列 'syohin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.syohin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property den_toroku_dt() As Date
            Get
                Return CType(Me(Me.tableDtYoyakuMeisai.den_toroku_dtColumn),Date)
            End Get
            Set
                Me(Me.tableDtYoyakuMeisai.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_idNull() As Boolean
            Return Me.IsNull(Me.tableDtYoyakuMeisai.syohin_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_idNull()
            Me(Me.tableDtYoyakuMeisai.syohin_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishaitatsu_yotei_dtNull() As Boolean
            Return Me.IsNull(Me.tableDtYoyakuMeisai.haitatsu_yotei_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethaitatsu_yotei_dtNull()
            Me(Me.tableDtYoyakuMeisai.haitatsu_yotei_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isirai_idNull() As Boolean
            Return Me.IsNull(Me.tableDtYoyakuMeisai.irai_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setirai_idNull()
            Me(Me.tableDtYoyakuMeisai.irai_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tableDtYoyakuMeisai.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tableDtYoyakuMeisai.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_telNull() As Boolean
            Return Me.IsNull(Me.tableDtYoyakuMeisai.Customer_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_telNull()
            Me(Me.tableDtYoyakuMeisai.Customer_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_nameNull() As Boolean
            Return Me.IsNull(Me.tableDtYoyakuMeisai.syohin_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_nameNull()
            Me(Me.tableDtYoyakuMeisai.syohin_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class v_syohin_detailRow
        Inherits Global.System.Data.DataRow
        
        Private tablev_syohin_detail As v_syohin_detailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablev_syohin_detail = CType(Me.Table,v_syohin_detailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sortno() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.sortnoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'sortno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.sortnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.company_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'company_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.syohin_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'syohin_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.syohin_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property miwari_su() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.miwari_suColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'miwari_su' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.miwari_suColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property total_su() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.total_suColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'total_su' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.total_suColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su10' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su13' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su13Column) = value
            End Set
        End Property
        
    End Class
    
End Class
