Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class entryCheckListDataTable
        Inherits Global.System.Data.TypedTableBase(Of entryCheckListRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddentryCheckListRow( _
                    ByVal Denno As Decimal,  _
                    ByVal uketuke_dt As String,  _
                    ByVal row_no As Decimal,  _
                    ByVal seikyusaki_id As Decimal,  _
                    ByVal seikyusaki_name As String,  _
                    ByVal seikyusaki_zip As String,  _
                    ByVal seikyusaki_add1 As String,  _
                    ByVal seikyusaki_add2 As String,  _
                    ByVal seikyusaki_add3 As String,  _
                    ByVal seikyusaki_tel As String,  _
                    ByVal seikyusaki_fax As String,  _
                    ByVal seikyusaki_name2 As String,  _
                    ByVal customer_nyukin As String,  _
                    ByVal nyukin_name As String,  _
                    ByVal irainusi_id As Decimal,  _
                    ByVal irainusi_name As String,  _
                    ByVal irainusi_zip As String,  _
                    ByVal irainusi_add1 As String,  _
                    ByVal irainusi_add2 As String,  _
                    ByVal irainusi_add3 As String,  _
                    ByVal irainusi_tel As String,  _
                    ByVal irainusi_fax As String,  _
                    ByVal irainusi_name2 As String,  _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal biko As String,  _
                    ByVal todokesaki_id As Decimal,  _
                    ByVal todokesaki_name As String,  _
                    ByVal todokesaki_zip As String,  _
                    ByVal todokesaki_add1 As String,  _
                    ByVal todokesaki_add2 As String,  _
                    ByVal todokesaki_add3 As String,  _
                    ByVal todokesaki_tel As String,  _
                    ByVal todokesaki_fax As String,  _
                    ByVal todokesaki_name2 As String,  _
                    ByVal syohin_id1 As String,  _
                    ByVal Syohin_su1 As Decimal,  _
                    ByVal Syohin_tanka1 As Decimal,  _
                    ByVal Syohin_amount1 As Decimal,  _
                    ByVal denname As String,  _
                    ByVal gyosya_name As String,  _
                    ByVal Soryo As Decimal,  _
                    ByVal kibo_hi As Date,  _
                    ByVal kibo_jikan As String,  _
                    ByVal syohin_id2 As String,  _
                    ByVal Syohin_su2 As Decimal,  _
                    ByVal Syohin_tanka2 As Decimal,  _
                    ByVal Syohin_amount2 As Decimal,  _
                    ByVal nosi As String,  _
                    ByVal noshi_name As String,  _
                    ByVal tekiyo_cd As String,  _
                    ByVal tekiyo_name As String,  _
                    ByVal hasoudt As String,  _
                    ByVal kibodt As String,  _
                    ByVal syohin_id3 As String,  _
                    ByVal Syohin_su3 As Decimal,  _
                    ByVal Syohin_tanka3 As Decimal,  _
                    ByVal Syohin_amount3 As Decimal,  _
                    ByVal syohin_name1 As String,  _
                    ByVal syohin_name2 As String,  _
                    ByVal syohin_name3 As String,  _
                    ByVal comment1 As String,  _
                    ByVal comment2 As String,  _
                    ByVal comment3 As String,  _
                    ByVal dentoiawase As String,  _
                    ByVal company_cd As String,  _
                    ByVal krenraku_flg As String,  _
                    ByVal yrenraku_flg As String,  _
                    ByVal ycomment1 As String,  _
                    ByVal ycomment2 As String,  _
                    ByVal ycomment3 As String,  _
                    ByVal yotei_dt As Date,  _
                    ByVal kconnect_type As String,  _
                    ByVal yconnect_type As String,  _
                    ByVal yhina_id As Decimal,  _
                    ByVal khina_id As Decimal,  _
                    ByVal seikyusaki_mail As String,  _
                    ByVal seikyusaki_kana As String,  _
                    ByVal irainusi_kana As String,  _
                    ByVal todokesaki_kana As String,  _
                    ByVal irainusi_keitai As String,  _
                    ByVal sort_no As Decimal,  _
                    ByVal irainusi_keisyo As String,  _
                    ByVal todokesaki_keisyo As String,  _
                    ByVal todokesaki_keitai As String,  _
                    ByVal totalamount As Decimal,  _
                    ByVal tax As Decimal) As entryCheckListRow
            Dim entryCheckListRowByEntryCheckListRow As entryCheckListRow = CType(Me.NewRow,entryCheckListRow)
            Dim columnValuesArray() As Object = New Object() {Denno, uketuke_dt, row_no, seikyusaki_id, seikyusaki_name, seikyusaki_zip, seikyusaki_add1, seikyusaki_add2, seikyusaki_add3, seikyusaki_tel, seikyusaki_fax, seikyusaki_name2, customer_nyukin, nyukin_name, irainusi_id, irainusi_name, irainusi_zip, irainusi_add1, irainusi_add2, irainusi_add3, irainusi_tel, irainusi_fax, irainusi_name2, seikyu_cd, biko, todokesaki_id, todokesaki_name, todokesaki_zip, todokesaki_add1, todokesaki_add2, todokesaki_add3, todokesaki_tel, todokesaki_fax, todokesaki_name2, syohin_id1, Syohin_su1, Syohin_tanka1, Syohin_amount1, denname, gyosya_name, Soryo, kibo_hi, kibo_jikan, syohin_id2, Syohin_su2, Syohin_tanka2, Syohin_amount2, nosi, noshi_name, tekiyo_cd, tekiyo_name, hasoudt, kibodt, syohin_id3, Syohin_su3, Syohin_tanka3, Syohin_amount3, syohin_name1, syohin_name2, syohin_name3, comment1, comment2, comment3, dentoiawase, company_cd, krenraku_flg, yrenraku_flg, ycomment1, ycomment2, ycomment3, yotei_dt, kconnect_type, yconnect_type, yhina_id, khina_id, seikyusaki_mail, seikyusaki_kana, irainusi_kana, todokesaki_kana, irainusi_keitai, sort_no, irainusi_keisyo, todokesaki_keisyo, todokesaki_keitai, totalamount, tax}
            entryCheckListRowByEntryCheckListRow.ItemArray = columnValuesArray
            Me.Rows.Add(entryCheckListRowByEntryCheckListRow)
            Return entryCheckListRowByEntryCheckListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As entryCheckListDataTable = CType(MyBase.Clone,entryCheckListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New entryCheckListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnuketuke_dt = MyBase.Columns("uketuke_dt")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columnseikyusaki_id = MyBase.Columns("seikyusaki_id")
            Me.columnseikyusaki_name = MyBase.Columns("seikyusaki_name")
            Me.columnseikyusaki_zip = MyBase.Columns("seikyusaki_zip")
            Me.columnseikyusaki_add1 = MyBase.Columns("seikyusaki_add1")
            Me.columnseikyusaki_add2 = MyBase.Columns("seikyusaki_add2")
            Me.columnseikyusaki_add3 = MyBase.Columns("seikyusaki_add3")
            Me.columnseikyusaki_tel = MyBase.Columns("seikyusaki_tel")
            Me.columnseikyusaki_fax = MyBase.Columns("seikyusaki_fax")
            Me.columnseikyusaki_name2 = MyBase.Columns("seikyusaki_name2")
            Me.columncustomer_nyukin = MyBase.Columns("customer_nyukin")
            Me.columnnyukin_name = MyBase.Columns("nyukin_name")
            Me.columnirainusi_id = MyBase.Columns("irainusi_id")
            Me.columnirainusi_name = MyBase.Columns("irainusi_name")
            Me.columnirainusi_zip = MyBase.Columns("irainusi_zip")
            Me.columnirainusi_add1 = MyBase.Columns("irainusi_add1")
            Me.columnirainusi_add2 = MyBase.Columns("irainusi_add2")
            Me.columnirainusi_add3 = MyBase.Columns("irainusi_add3")
            Me.columnirainusi_tel = MyBase.Columns("irainusi_tel")
            Me.columnirainusi_fax = MyBase.Columns("irainusi_fax")
            Me.columnirainusi_name2 = MyBase.Columns("irainusi_name2")
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnbiko = MyBase.Columns("biko")
            Me.columntodokesaki_id = MyBase.Columns("todokesaki_id")
            Me.columntodokesaki_name = MyBase.Columns("todokesaki_name")
            Me.columntodokesaki_zip = MyBase.Columns("todokesaki_zip")
            Me.columntodokesaki_add1 = MyBase.Columns("todokesaki_add1")
            Me.columntodokesaki_add2 = MyBase.Columns("todokesaki_add2")
            Me.columntodokesaki_add3 = MyBase.Columns("todokesaki_add3")
            Me.columntodokesaki_tel = MyBase.Columns("todokesaki_tel")
            Me.columntodokesaki_fax = MyBase.Columns("todokesaki_fax")
            Me.columntodokesaki_name2 = MyBase.Columns("todokesaki_name2")
            Me.columnsyohin_id1 = MyBase.Columns("syohin_id1")
            Me.columnSyohin_su1 = MyBase.Columns("Syohin_su1")
            Me.columnSyohin_tanka1 = MyBase.Columns("Syohin_tanka1")
            Me.columnSyohin_amount1 = MyBase.Columns("Syohin_amount1")
            Me.columndenname = MyBase.Columns("denname")
            Me.columngyosya_name = MyBase.Columns("gyosya_name")
            Me.columnSoryo = MyBase.Columns("Soryo")
            Me.columnkibo_hi = MyBase.Columns("kibo_hi")
            Me.columnkibo_jikan = MyBase.Columns("kibo_jikan")
            Me.columnsyohin_id2 = MyBase.Columns("syohin_id2")
            Me.columnSyohin_su2 = MyBase.Columns("Syohin_su2")
            Me.columnSyohin_tanka2 = MyBase.Columns("Syohin_tanka2")
            Me.columnSyohin_amount2 = MyBase.Columns("Syohin_amount2")
            Me.columnnosi = MyBase.Columns("nosi")
            Me.columnnoshi_name = MyBase.Columns("noshi_name")
            Me.columntekiyo_cd = MyBase.Columns("tekiyo_cd")
            Me.columntekiyo_name = MyBase.Columns("tekiyo_name")
            Me.columnhasoudt = MyBase.Columns("hasoudt")
            Me.columnkibodt = MyBase.Columns("kibodt")
            Me.columnsyohin_id3 = MyBase.Columns("syohin_id3")
            Me.columnSyohin_su3 = MyBase.Columns("Syohin_su3")
            Me.columnSyohin_tanka3 = MyBase.Columns("Syohin_tanka3")
            Me.columnSyohin_amount3 = MyBase.Columns("Syohin_amount3")
            Me.columnsyohin_name1 = MyBase.Columns("syohin_name1")
            Me.columnsyohin_name2 = MyBase.Columns("syohin_name2")
            Me.columnsyohin_name3 = MyBase.Columns("syohin_name3")
            Me.columncomment1 = MyBase.Columns("comment1")
            Me.columncomment2 = MyBase.Columns("comment2")
            Me.columncomment3 = MyBase.Columns("comment3")
            Me.columndentoiawase = MyBase.Columns("dentoiawase")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnkrenraku_flg = MyBase.Columns("krenraku_flg")
            Me.columnyrenraku_flg = MyBase.Columns("yrenraku_flg")
            Me.columnycomment1 = MyBase.Columns("ycomment1")
            Me.columnycomment2 = MyBase.Columns("ycomment2")
            Me.columnycomment3 = MyBase.Columns("ycomment3")
            Me.columnyotei_dt = MyBase.Columns("yotei_dt")
            Me.columnkconnect_type = MyBase.Columns("kconnect_type")
            Me.columnyconnect_type = MyBase.Columns("yconnect_type")
            Me.columnyhina_id = MyBase.Columns("yhina_id")
            Me.columnkhina_id = MyBase.Columns("khina_id")
            Me.columnseikyusaki_mail = MyBase.Columns("seikyusaki_mail")
            Me.columnseikyusaki_kana = MyBase.Columns("seikyusaki_kana")
            Me.columnirainusi_kana = MyBase.Columns("irainusi_kana")
            Me.columntodokesaki_kana = MyBase.Columns("todokesaki_kana")
            Me.columnirainusi_keitai = MyBase.Columns("irainusi_keitai")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnirainusi_keisyo = MyBase.Columns("irainusi_keisyo")
            Me.columntodokesaki_keisyo = MyBase.Columns("todokesaki_keisyo")
            Me.columntodokesaki_keitai = MyBase.Columns("todokesaki_keitai")
            Me.columntotalamount = MyBase.Columns("totalamount")
            Me.columntax = MyBase.Columns("tax")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnuketuke_dt = New Global.System.Data.DataColumn("uketuke_dt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuketuke_dt)
            Me.columnrow_no = New Global.System.Data.DataColumn("row_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_no)
            Me.columnseikyusaki_id = New Global.System.Data.DataColumn("seikyusaki_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_id)
            Me.columnseikyusaki_name = New Global.System.Data.DataColumn("seikyusaki_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_name)
            Me.columnseikyusaki_zip = New Global.System.Data.DataColumn("seikyusaki_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_zip)
            Me.columnseikyusaki_add1 = New Global.System.Data.DataColumn("seikyusaki_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_add1)
            Me.columnseikyusaki_add2 = New Global.System.Data.DataColumn("seikyusaki_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_add2)
            Me.columnseikyusaki_add3 = New Global.System.Data.DataColumn("seikyusaki_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_add3)
            Me.columnseikyusaki_tel = New Global.System.Data.DataColumn("seikyusaki_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_tel)
            Me.columnseikyusaki_fax = New Global.System.Data.DataColumn("seikyusaki_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_fax)
            Me.columnseikyusaki_name2 = New Global.System.Data.DataColumn("seikyusaki_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_name2)
            Me.columncustomer_nyukin = New Global.System.Data.DataColumn("customer_nyukin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_nyukin)
            Me.columnnyukin_name = New Global.System.Data.DataColumn("nyukin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_name)
            Me.columnirainusi_id = New Global.System.Data.DataColumn("irainusi_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_id)
            Me.columnirainusi_name = New Global.System.Data.DataColumn("irainusi_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_name)
            Me.columnirainusi_zip = New Global.System.Data.DataColumn("irainusi_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_zip)
            Me.columnirainusi_add1 = New Global.System.Data.DataColumn("irainusi_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_add1)
            Me.columnirainusi_add2 = New Global.System.Data.DataColumn("irainusi_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_add2)
            Me.columnirainusi_add3 = New Global.System.Data.DataColumn("irainusi_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_add3)
            Me.columnirainusi_tel = New Global.System.Data.DataColumn("irainusi_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_tel)
            Me.columnirainusi_fax = New Global.System.Data.DataColumn("irainusi_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_fax)
            Me.columnirainusi_name2 = New Global.System.Data.DataColumn("irainusi_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_name2)
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_cd)
            Me.columnbiko = New Global.System.Data.DataColumn("biko", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko)
            Me.columntodokesaki_id = New Global.System.Data.DataColumn("todokesaki_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_id)
            Me.columntodokesaki_name = New Global.System.Data.DataColumn("todokesaki_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_name)
            Me.columntodokesaki_zip = New Global.System.Data.DataColumn("todokesaki_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_zip)
            Me.columntodokesaki_add1 = New Global.System.Data.DataColumn("todokesaki_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_add1)
            Me.columntodokesaki_add2 = New Global.System.Data.DataColumn("todokesaki_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_add2)
            Me.columntodokesaki_add3 = New Global.System.Data.DataColumn("todokesaki_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_add3)
            Me.columntodokesaki_tel = New Global.System.Data.DataColumn("todokesaki_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_tel)
            Me.columntodokesaki_fax = New Global.System.Data.DataColumn("todokesaki_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_fax)
            Me.columntodokesaki_name2 = New Global.System.Data.DataColumn("todokesaki_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_name2)
            Me.columnsyohin_id1 = New Global.System.Data.DataColumn("syohin_id1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id1)
            Me.columnSyohin_su1 = New Global.System.Data.DataColumn("Syohin_su1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su1)
            Me.columnSyohin_tanka1 = New Global.System.Data.DataColumn("Syohin_tanka1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka1)
            Me.columnSyohin_amount1 = New Global.System.Data.DataColumn("Syohin_amount1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount1)
            Me.columndenname = New Global.System.Data.DataColumn("denname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndenname)
            Me.columngyosya_name = New Global.System.Data.DataColumn("gyosya_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngyosya_name)
            Me.columnSoryo = New Global.System.Data.DataColumn("Soryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoryo)
            Me.columnkibo_hi = New Global.System.Data.DataColumn("kibo_hi", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibo_hi)
            Me.columnkibo_jikan = New Global.System.Data.DataColumn("kibo_jikan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibo_jikan)
            Me.columnsyohin_id2 = New Global.System.Data.DataColumn("syohin_id2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id2)
            Me.columnSyohin_su2 = New Global.System.Data.DataColumn("Syohin_su2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su2)
            Me.columnSyohin_tanka2 = New Global.System.Data.DataColumn("Syohin_tanka2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka2)
            Me.columnSyohin_amount2 = New Global.System.Data.DataColumn("Syohin_amount2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount2)
            Me.columnnosi = New Global.System.Data.DataColumn("nosi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnosi)
            Me.columnnoshi_name = New Global.System.Data.DataColumn("noshi_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoshi_name)
            Me.columntekiyo_cd = New Global.System.Data.DataColumn("tekiyo_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntekiyo_cd)
            Me.columntekiyo_name = New Global.System.Data.DataColumn("tekiyo_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntekiyo_name)
            Me.columnhasoudt = New Global.System.Data.DataColumn("hasoudt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasoudt)
            Me.columnkibodt = New Global.System.Data.DataColumn("kibodt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibodt)
            Me.columnsyohin_id3 = New Global.System.Data.DataColumn("syohin_id3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id3)
            Me.columnSyohin_su3 = New Global.System.Data.DataColumn("Syohin_su3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su3)
            Me.columnSyohin_tanka3 = New Global.System.Data.DataColumn("Syohin_tanka3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka3)
            Me.columnSyohin_amount3 = New Global.System.Data.DataColumn("Syohin_amount3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount3)
            Me.columnsyohin_name1 = New Global.System.Data.DataColumn("syohin_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name1)
            Me.columnsyohin_name2 = New Global.System.Data.DataColumn("syohin_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name2)
            Me.columnsyohin_name3 = New Global.System.Data.DataColumn("syohin_name3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name3)
            Me.columncomment1 = New Global.System.Data.DataColumn("comment1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomment1)
            Me.columncomment2 = New Global.System.Data.DataColumn("comment2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomment2)
            Me.columncomment3 = New Global.System.Data.DataColumn("comment3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomment3)
            Me.columndentoiawase = New Global.System.Data.DataColumn("dentoiawase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndentoiawase)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnkrenraku_flg = New Global.System.Data.DataColumn("krenraku_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkrenraku_flg)
            Me.columnyrenraku_flg = New Global.System.Data.DataColumn("yrenraku_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyrenraku_flg)
            Me.columnycomment1 = New Global.System.Data.DataColumn("ycomment1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnycomment1)
            Me.columnycomment2 = New Global.System.Data.DataColumn("ycomment2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnycomment2)
            Me.columnycomment3 = New Global.System.Data.DataColumn("ycomment3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnycomment3)
            Me.columnyotei_dt = New Global.System.Data.DataColumn("yotei_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyotei_dt)
            Me.columnkconnect_type = New Global.System.Data.DataColumn("kconnect_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkconnect_type)
            Me.columnyconnect_type = New Global.System.Data.DataColumn("yconnect_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyconnect_type)
            Me.columnyhina_id = New Global.System.Data.DataColumn("yhina_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyhina_id)
            Me.columnkhina_id = New Global.System.Data.DataColumn("khina_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkhina_id)
            Me.columnseikyusaki_mail = New Global.System.Data.DataColumn("seikyusaki_mail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_mail)
            Me.columnseikyusaki_kana = New Global.System.Data.DataColumn("seikyusaki_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyusaki_kana)
            Me.columnirainusi_kana = New Global.System.Data.DataColumn("irainusi_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_kana)
            Me.columntodokesaki_kana = New Global.System.Data.DataColumn("todokesaki_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_kana)
            Me.columnirainusi_keitai = New Global.System.Data.DataColumn("irainusi_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_keitai)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columnirainusi_keisyo = New Global.System.Data.DataColumn("irainusi_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirainusi_keisyo)
            Me.columntodokesaki_keisyo = New Global.System.Data.DataColumn("todokesaki_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_keisyo)
            Me.columntodokesaki_keitai = New Global.System.Data.DataColumn("todokesaki_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodokesaki_keitai)
            Me.columntotalamount = New Global.System.Data.DataColumn("totalamount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalamount)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
            Me.columnDenno.AllowDBNull = false
            Me.columnuketuke_dt.ReadOnly = true
            Me.columnuketuke_dt.MaxLength = 30
            Me.columnrow_no.AllowDBNull = false
            Me.columnseikyusaki_name.MaxLength = 50
            Me.columnseikyusaki_zip.MaxLength = 7
            Me.columnseikyusaki_add1.MaxLength = 50
            Me.columnseikyusaki_add2.MaxLength = 50
            Me.columnseikyusaki_add3.MaxLength = 50
            Me.columnseikyusaki_tel.MaxLength = 15
            Me.columnseikyusaki_fax.MaxLength = 15
            Me.columnseikyusaki_name2.MaxLength = 50
            Me.columncustomer_nyukin.MaxLength = 3
            Me.columnnyukin_name.MaxLength = 50
            Me.columnirainusi_name.MaxLength = 50
            Me.columnirainusi_zip.MaxLength = 7
            Me.columnirainusi_add1.MaxLength = 50
            Me.columnirainusi_add2.MaxLength = 50
            Me.columnirainusi_add3.MaxLength = 50
            Me.columnirainusi_tel.MaxLength = 15
            Me.columnirainusi_fax.MaxLength = 15
            Me.columnirainusi_name2.MaxLength = 50
            Me.columnbiko.MaxLength = 50
            Me.columntodokesaki_name.MaxLength = 50
            Me.columntodokesaki_zip.MaxLength = 7
            Me.columntodokesaki_add1.MaxLength = 50
            Me.columntodokesaki_add2.MaxLength = 50
            Me.columntodokesaki_add3.MaxLength = 50
            Me.columntodokesaki_tel.MaxLength = 15
            Me.columntodokesaki_fax.MaxLength = 15
            Me.columntodokesaki_name2.MaxLength = 50
            Me.columnsyohin_id1.MaxLength = 13
            Me.columndenname.MaxLength = 50
            Me.columngyosya_name.MaxLength = 30
            Me.columnkibo_jikan.MaxLength = 2
            Me.columnsyohin_id2.MaxLength = 13
            Me.columnnosi.MaxLength = 50
            Me.columnnoshi_name.MaxLength = 20
            Me.columntekiyo_cd.MaxLength = 30
            Me.columntekiyo_name.MaxLength = 30
            Me.columnhasoudt.ReadOnly = true
            Me.columnhasoudt.MaxLength = 30
            Me.columnkibodt.ReadOnly = true
            Me.columnkibodt.MaxLength = 30
            Me.columnsyohin_id3.MaxLength = 13
            Me.columnsyohin_name1.MaxLength = 50
            Me.columnsyohin_name2.MaxLength = 50
            Me.columnsyohin_name3.MaxLength = 50
            Me.columncomment1.MaxLength = 30
            Me.columncomment2.MaxLength = 30
            Me.columncomment3.MaxLength = 30
            Me.columndentoiawase.ReadOnly = true
            Me.columndentoiawase.MaxLength = 4000
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnkrenraku_flg.MaxLength = 1
            Me.columnyrenraku_flg.MaxLength = 1
            Me.columnycomment1.MaxLength = 30
            Me.columnycomment2.MaxLength = 30
            Me.columnycomment3.MaxLength = 30
            Me.columnkconnect_type.MaxLength = 1
            Me.columnyconnect_type.MaxLength = 1
            Me.columnseikyusaki_mail.MaxLength = 50
            Me.columnseikyusaki_kana.MaxLength = 50
            Me.columnirainusi_kana.MaxLength = 50
            Me.columntodokesaki_kana.MaxLength = 50
            Me.columnirainusi_keitai.MaxLength = 15
            Me.columnirainusi_keisyo.MaxLength = 3
            Me.columntodokesaki_keisyo.MaxLength = 3
            Me.columntodokesaki_keitai.MaxLength = 15
            Me.columntotalamount.ReadOnly = true
            Me.columntax.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewentryCheckListRow() As entryCheckListRow
            Return CType(Me.NewRow,entryCheckListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New entryCheckListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(entryCheckListRow)
        End Function
        
    End Class
    
End Class
