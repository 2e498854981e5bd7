Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class t_taskDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
            attribute2.FixedValue = "t_taskDataTable"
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
    Partial Public Class BuyRow
        Inherits Global.System.Data.DataRow
        
        Private tableBuy As BuyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBuy = CType(Me.Table,BuyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denno() As Decimal
            Get
                Return CType(Me(Me.tableBuy.DennoColumn),Decimal)
            End Get
            Set
                Me(Me.tableBuy.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property den_toroku_dt() As Date
            Get
                Return CType(Me(Me.tableBuy.den_toroku_dtColumn),Date)
            End Get
            Set
                Me(Me.tableBuy.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_nyukin() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_nyukinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_nyukin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_nyukinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_hurikomi() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_hurikomiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_hurikomi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_hurikomiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tyukai() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_tyukaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_tyukai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_tyukaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nyukin_Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Nyukin_StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Nyukin_Status' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Nyukin_StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_koza() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.Customer_kozaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'Customer_koza' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.Customer_kozaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_cd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy.seikyu_cdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'seikyu_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.seikyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nyukin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy.nyukin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'nyukin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.nyukin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property print_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.print_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'print_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.print_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property entry_kbn() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.entry_kbnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'entry_kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.entry_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableBuy.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableBuy.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_print_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.seikyu_print_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'seikyu_print_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.seikyu_print_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_print_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy.seikyu_print_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'seikyu_print_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.seikyu_print_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy.seikyu_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'seikyu_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.seikyu_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_reg_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy.seikyu_reg_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'seikyu_reg_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.seikyu_reg_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property biko() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.bikoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'biko' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.bikoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_taisyo_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy.seikyu_taisyo_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy' にある列 'seikyu_taisyo_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy.seikyu_taisyo_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Buy_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Buy_m_company"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NyukinRowParent() As NyukinRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Buy_Nyukin")),NyukinRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Buy_Nyukin"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_idNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_idNull()
            Me(Me.tableBuy.Customer_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tableBuy.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_kanaNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_kanaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_kanaNull()
            Me(Me.tableBuy.Customer_kanaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_zipNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_zipNull()
            Me(Me.tableBuy.Customer_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add1Null() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add1Null()
            Me(Me.tableBuy.Customer_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add2Null() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add2Null()
            Me(Me.tableBuy.Customer_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add3Null() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add3Null()
            Me(Me.tableBuy.Customer_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_telNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_telNull()
            Me(Me.tableBuy.Customer_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_faxNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_faxNull()
            Me(Me.tableBuy.Customer_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_keitaiNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_keitaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_keitaiNull()
            Me(Me.tableBuy.Customer_keitaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_emailNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_emailNull()
            Me(Me.tableBuy.Customer_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
