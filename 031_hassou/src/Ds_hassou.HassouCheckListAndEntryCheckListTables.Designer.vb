Option Strict Off
Option Explicit On

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HassouCheckListDataTable
        Inherits Global.System.Data.TypedTableBase(Of HassouCheckListRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnKanri_no = New Global.System.Data.DataColumn("Kanri_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKanri_no)
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnStatus_cd = New Global.System.Data.DataColumn("Status_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus_cd)
            Me.columnDen_toiawase = New Global.System.Data.DataColumn("Den_toiawase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDen_toiawase)
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnrow_no = New Global.System.Data.DataColumn("row_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_no)
            Me.columnprint_dt = New Global.System.Data.DataColumn("print_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_dt)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
            Me.columnirai_tel = New Global.System.Data.DataColumn("irai_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_tel)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columndentype = New Global.System.Data.DataColumn("dentype", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndentype)
            Me.columndenname = New Global.System.Data.DataColumn("denname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndenname)
            Me.columnkibo_hi = New Global.System.Data.DataColumn("kibo_hi", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibo_hi)
            Me.columnsyohin_name1 = New Global.System.Data.DataColumn("syohin_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name1)
            Me.columntodoke_tel = New Global.System.Data.DataColumn("todoke_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_tel)
            Me.columntodoke_id = New Global.System.Data.DataColumn("todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_id)
            Me.columnsyohin_name2 = New Global.System.Data.DataColumn("syohin_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name2)
            Me.columnhaitatsu_kibo_dt = New Global.System.Data.DataColumn("haitatsu_kibo_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhaitatsu_kibo_dt)
            Me.columnSyohin_su1 = New Global.System.Data.DataColumn("Syohin_su1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su1)
            Me.columnSyohin_su2 = New Global.System.Data.DataColumn("Syohin_su2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su2)
            Me.columnsyohin_name3 = New Global.System.Data.DataColumn("syohin_name3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name3)
            Me.columnSyohin_su3 = New Global.System.Data.DataColumn("Syohin_su3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su3)
            Me.columntodoke_kana = New Global.System.Data.DataColumn("todoke_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_kana)
            Me.columnirai_kana = New Global.System.Data.DataColumn("irai_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_kana)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columnbiko = New Global.System.Data.DataColumn("biko", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko)
            Me.columntekiyo_cd = New Global.System.Data.DataColumn("tekiyo_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntekiyo_cd)
            Me.columnhassou_kbn = New Global.System.Data.DataColumn("hassou_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhassou_kbn)
            Me.columndt_name = New Global.System.Data.DataColumn("dt_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_name)
            Me.columnhassou_jokyo = New Global.System.Data.DataColumn("hassou_jokyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhassou_jokyo)
            Me.columnhasou_dt = New Global.System.Data.DataColumn("hasou_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasou_dt)
            Me.columnirai_colorcd = New Global.System.Data.DataColumn("irai_colorcd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_colorcd)
            Me.columntodoke_colorcd = New Global.System.Data.DataColumn("todoke_colorcd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_colorcd)
            Me.columnirai_add1 = New Global.System.Data.DataColumn("irai_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_add1)
            Me.columnirai_add2 = New Global.System.Data.DataColumn("irai_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_add2)
            Me.columnirai_add3 = New Global.System.Data.DataColumn("irai_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_add3)
            Me.columnirai_kaisya = New Global.System.Data.DataColumn("irai_kaisya", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_kaisya)
            Me.columntodoke_add1 = New Global.System.Data.DataColumn("todoke_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add1)
            Me.columntodoke_add2 = New Global.System.Data.DataColumn("todoke_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add2)
            Me.columntodoke_add3 = New Global.System.Data.DataColumn("todoke_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add3)
            Me.columntodoke_kaisya = New Global.System.Data.DataColumn("todoke_kaisya", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_kaisya)
            Me.columnyotei_dt = New Global.System.Data.DataColumn("yotei_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyotei_dt)
            Me.columnkibo_jikan = New Global.System.Data.DataColumn("kibo_jikan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibo_jikan)
            Me.columnnoshi_name = New Global.System.Data.DataColumn("noshi_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoshi_name)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
            Me.columntax_kbn = New Global.System.Data.DataColumn("tax_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_kbn)
            Me.columndaibiki_amount = New Global.System.Data.DataColumn("daibiki_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaibiki_amount)
            Me.columnsyokei = New Global.System.Data.DataColumn("syokei", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyokei)
            Me.columntani = New Global.System.Data.DataColumn("tani", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntani)
            Me.columnirai_name2 = New Global.System.Data.DataColumn("irai_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name2)
            Me.columntodoke_name2 = New Global.System.Data.DataColumn("todoke_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name2)
            Me.columntani2 = New Global.System.Data.DataColumn("tani2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntani2)
            Me.columntani3 = New Global.System.Data.DataColumn("tani3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntani3)
            Me.columnStatus_cd.MaxLength = 3
            Me.columnDen_toiawase.MaxLength = 50
            Me.columnirai_name.MaxLength = 50
            Me.columnirai_tel.MaxLength = 15
            Me.columntodoke_name.MaxLength = 50
            Me.columndenname.MaxLength = 50
            Me.columnsyohin_name1.MaxLength = 50
            Me.columntodoke_tel.MaxLength = 15
            Me.columnsyohin_name2.MaxLength = 50
            Me.columnsyohin_name3.MaxLength = 50
            Me.columntodoke_kana.MaxLength = 50
            Me.columnirai_kana.MaxLength = 50
            Me.columncompany_name.MaxLength = 30
            Me.columnbiko.MaxLength = 50
            Me.columntekiyo_cd.MaxLength = 30
            Me.columnhassou_kbn.ReadOnly = true
            Me.columnhassou_kbn.MaxLength = 6
            Me.columndt_name.ReadOnly = true
            Me.columndt_name.MaxLength = 6
            Me.columnhassou_jokyo.ReadOnly = true
            Me.columnhassou_jokyo.MaxLength = 6
            Me.columnirai_add1.MaxLength = 50
            Me.columnirai_add2.MaxLength = 50
            Me.columnirai_add3.MaxLength = 50
            Me.columnirai_kaisya.MaxLength = 50
            Me.columntodoke_add1.MaxLength = 50
            Me.columntodoke_add2.MaxLength = 50
            Me.columntodoke_add3.MaxLength = 50
            Me.columntodoke_kaisya.MaxLength = 50
            Me.columnkibo_jikan.MaxLength = 2
            Me.columnnoshi_name.MaxLength = 20
            Me.columntax.ReadOnly = true
            Me.columntax_kbn.MaxLength = 1
            Me.columndaibiki_amount.ReadOnly = true
            Me.columnsyokei.ReadOnly = true
            Me.columntani.MaxLength = 200
            Me.columnirai_name2.MaxLength = 50
            Me.columntodoke_name2.MaxLength = 50
            Me.columntani2.MaxLength = 200
            Me.columntani3.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewHassouCheckListRow() As HassouCheckListRow
            Return CType(Me.NewRow,HassouCheckListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HassouCheckListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HassouCheckListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HassouCheckListRowChanged(Me, New HassouCheckListRowChangeEvent(CType(e.Row,HassouCheckListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HassouCheckListRowChanging(Me, New HassouCheckListRowChangeEvent(CType(e.Row,HassouCheckListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HassouCheckListRowDeleted(Me, New HassouCheckListRowChangeEvent(CType(e.Row,HassouCheckListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HassouCheckListRowDeleting(Me, New HassouCheckListRowChangeEvent(CType(e.Row,HassouCheckListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveHassouCheckListRow(ByVal row As HassouCheckListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Ds_hassou = New Ds_hassou()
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
            attribute2.FixedValue = "HassouCheckListDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class entryCheckListDataTable
        Inherits Global.System.Data.TypedTableBase(Of entryCheckListRow)
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnuketuke_dt As Global.System.Data.DataColumn
        
        Private columnrow_no As Global.System.Data.DataColumn
        
        Private columnseikyusaki_id As Global.System.Data.DataColumn
        
        Private columnseikyusaki_name As Global.System.Data.DataColumn
        
        Private columnseikyusaki_zip As Global.System.Data.DataColumn
        
        Private columnseikyusaki_add1 As Global.System.Data.DataColumn
        
        Private columnseikyusaki_add2 As Global.System.Data.DataColumn
        
        Private columnseikyusaki_add3 As Global.System.Data.DataColumn
        
        Private columnseikyusaki_tel As Global.System.Data.DataColumn
        
        Private columnseikyusaki_fax As Global.System.Data.DataColumn
        
        Private columnseikyusaki_name2 As Global.System.Data.DataColumn
        
        Private columncustomer_nyukin As Global.System.Data.DataColumn
        
        Private columnnyukin_name As Global.System.Data.DataColumn
        
        Private columnirainusi_id As Global.System.Data.DataColumn
        
        Private columnirainusi_name As Global.System.Data.DataColumn
        
        Private columnirainusi_zip As Global.System.Data.DataColumn
        
        Private columnirainusi_add1 As Global.System.Data.DataColumn
        
        Private columnirainusi_add2 As Global.System.Data.DataColumn
        
        Private columnirainusi_add3 As Global.System.Data.DataColumn
        
        Private columnirainusi_tel As Global.System.Data.DataColumn
        
        Private columnirainusi_fax As Global.System.Data.DataColumn
        
        Private columnirainusi_name2 As Global.System.Data.DataColumn
        
        Private columnseikyu_cd As Global.System.Data.DataColumn
        
        Private columnbiko As Global.System.Data.DataColumn
        
        Private columntodokesaki_id As Global.System.Data.DataColumn
        
        Private columntodokesaki_name As Global.System.Data.DataColumn
        
        Private columntodokesaki_zip As Global.System.Data.DataColumn
        
        Private columntodokesaki_add1 As Global.System.Data.DataColumn
        
        Private columntodokesaki_add2 As Global.System.Data.DataColumn
        
        Private columntodokesaki_add3 As Global.System.Data.DataColumn
        
        Private columntodokesaki_tel As Global.System.Data.DataColumn
        
        Private columntodokesaki_fax As Global.System.Data.DataColumn
        
        Private columntodokesaki_name2 As Global.System.Data.DataColumn
        
        Private columnsyohin_id1 As Global.System.Data.DataColumn
        
        Private columnSyohin_su1 As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka1 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount1 As Global.System.Data.DataColumn
        
        Private columndenname As Global.System.Data.DataColumn
        
        Private columngyosya_name As Global.System.Data.DataColumn
        
        Private columnSoryo As Global.System.Data.DataColumn
        
        Private columnkibo_hi As Global.System.Data.DataColumn
        
        Private columnkibo_jikan As Global.System.Data.DataColumn
        
        Private columnsyohin_id2 As Global.System.Data.DataColumn
        
        Private columnSyohin_su2 As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka2 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount2 As Global.System.Data.DataColumn
        
        Private columnnosi As Global.System.Data.DataColumn
        
        Private columnnoshi_name As Global.System.Data.DataColumn
        
        Private columntekiyo_cd As Global.System.Data.DataColumn
        
        Private columntekiyo_name As Global.System.Data.DataColumn
        
        Private columnhasoudt As Global.System.Data.DataColumn
        
        Private columnkibodt As Global.System.Data.DataColumn
        
        Private columnsyohin_id3 As Global.System.Data.DataColumn
        
        Private columnSyohin_su3 As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka3 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount3 As Global.System.Data.DataColumn
        
        Private columnsyohin_name1 As Global.System.Data.DataColumn
        
        Private columnsyohin_name2 As Global.System.Data.DataColumn
        
        Private columnsyohin_name3 As Global.System.Data.DataColumn
        
        Private columncomment1 As Global.System.Data.DataColumn
        
        Private columncomment2 As Global.System.Data.DataColumn
        
        Private columncomment3 As Global.System.Data.DataColumn
        
        Private columndentoiawase As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnkrenraku_flg As Global.System.Data.DataColumn
        
        Private columnyrenraku_flg As Global.System.Data.DataColumn
        
        Private columnycomment1 As Global.System.Data.DataColumn
        
        Private columnycomment2 As Global.System.Data.DataColumn
        
        Private columnycomment3 As Global.System.Data.DataColumn
        
        Private columnyotei_dt As Global.System.Data.DataColumn
        
        Private columnkconnect_type As Global.System.Data.DataColumn
        
        Private columnyconnect_type As Global.System.Data.DataColumn
        
        Private columnyhina_id As Global.System.Data.DataColumn
        
        Private columnkhina_id As Global.System.Data.DataColumn
        
        Private columnseikyusaki_mail As Global.System.Data.DataColumn
        
        Private columnseikyusaki_kana As Global.System.Data.DataColumn
        
        Private columnirainusi_kana As Global.System.Data.DataColumn
        
        Private columntodokesaki_kana As Global.System.Data.DataColumn
        
        Private columnirainusi_keitai As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnirainusi_keisyo As Global.System.Data.DataColumn
        
        Private columntodokesaki_keisyo As Global.System.Data.DataColumn
        
        Private columntodokesaki_keitai As Global.System.Data.DataColumn
        
        Private columntotalamount As Global.System.Data.DataColumn
        
        Private columntax As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "entryCheckList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property uketuke_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuketuke_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property row_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyusaki_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property customer_nyukinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_nyukin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nyukin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irainusi_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irainusi_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_name
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event entryCheckListRowChanging As entryCheckListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event entryCheckListRowChanged As entryCheckListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event entryCheckListRowDeleting As entryCheckListRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event entryCheckListRowDeleted As entryCheckListRowChangeEventHandler
        
    End Class
    
End Class
