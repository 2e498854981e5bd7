Option Strict Off
Option Explicit On

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HassouCheckListDataTable
        Inherits Global.System.Data.TypedTableBase(Of HassouCheckListRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property bikoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tekiyo_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntekiyo_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hassou_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhassou_kbn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dt_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hassou_jokyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhassou_jokyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hasou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_colorcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_colorcd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_colorcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_colorcd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_kaisyaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_kaisya
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_kaisyaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_kaisya
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property yotei_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyotei_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property kibo_jikanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_jikan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property noshi_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoshi_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tax_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax_kbn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property daibiki_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaibiki_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syokeiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyokei
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property taniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tani2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntani2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tani3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntani3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As HassouCheckListRow
            Get
                Return CType(Me.Rows(index),HassouCheckListRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddHassouCheckListRow(ByVal row As HassouCheckListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddHassouCheckListRow( _
                    ByVal Kanri_no As Decimal,  _
                    ByVal Denno As Decimal,  _
                    ByVal Status_cd As String,  _
                    ByVal Den_toiawase As String,  _
                    ByVal den_toroku_dt As Date,  _
                    ByVal row_no As Decimal,  _
                    ByVal print_dt As Date,  _
                    ByVal irai_name As String,  _
                    ByVal irai_tel As String,  _
                    ByVal todoke_name As String,  _
                    ByVal dentype As Decimal,  _
                    ByVal denname As String,  _
                    ByVal kibo_hi As Date,  _
                    ByVal syohin_name1 As String,  _
                    ByVal todoke_tel As String,  _
                    ByVal todoke_id As Decimal,  _
                    ByVal syohin_name2 As String,  _
                    ByVal haitatsu_kibo_dt As Date,  _
                    ByVal Syohin_su1 As Decimal,  _
                    ByVal Syohin_su2 As Decimal,  _
                    ByVal syohin_name3 As String,  _
                    ByVal Syohin_su3 As Decimal,  _
                    ByVal todoke_kana As String,  _
                    ByVal irai_kana As String,  _
                    ByVal company_name As String,  _
                    ByVal biko As String,  _
                    ByVal tekiyo_cd As String,  _
                    ByVal hassou_kbn As String,  _
                    ByVal dt_name As String,  _
                    ByVal hassou_jokyo As String,  _
                    ByVal hasou_dt As Date,  _
                    ByVal irai_colorcd As Decimal,  _
                    ByVal todoke_colorcd As Decimal,  _
                    ByVal irai_add1 As String,  _
                    ByVal irai_add2 As String,  _
                    ByVal irai_add3 As String,  _
                    ByVal irai_kaisya As String,  _
                    ByVal todoke_add1 As String,  _
                    ByVal todoke_add2 As String,  _
                    ByVal todoke_add3 As String,  _
                    ByVal todoke_kaisya As String,  _
                    ByVal yotei_dt As Date,  _
                    ByVal kibo_jikan As String,  _
                    ByVal noshi_name As String,  _
                    ByVal tax As Decimal,  _
                    ByVal tax_kbn As String,  _
                    ByVal daibiki_amount As Decimal,  _
                    ByVal syokei As Decimal,  _
                    ByVal tani As String,  _
                    ByVal irai_name2 As String,  _
                    ByVal todoke_name2 As String,  _
                    ByVal tani2 As String,  _
                    ByVal tani3 As String) As HassouCheckListRow
            Dim rowHassouCheckListRow As HassouCheckListRow = CType(Me.NewRow,HassouCheckListRow)
            Dim columnValuesArray() As Object = New Object() {Kanri_no, Denno, Status_cd, Den_toiawase, den_toroku_dt, row_no, print_dt, irai_name, irai_tel, todoke_name, dentype, denname, kibo_hi, syohin_name1, todoke_tel, todoke_id, syohin_name2, haitatsu_kibo_dt, Syohin_su1, Syohin_su2, syohin_name3, Syohin_su3, todoke_kana, irai_kana, company_name, biko, tekiyo_cd, hassou_kbn, dt_name, hassou_jokyo, hasou_dt, irai_colorcd, todoke_colorcd, irai_add1, irai_add2, irai_add3, irai_kaisya, todoke_add1, todoke_add2, todoke_add3, todoke_kaisya, yotei_dt, kibo_jikan, noshi_name, tax, tax_kbn, daibiki_amount, syokei, tani, irai_name2, todoke_name2, tani2, tani3}
            rowHassouCheckListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHassouCheckListRow)
            Return rowHassouCheckListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HassouCheckListDataTable = CType(MyBase.Clone,HassouCheckListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HassouCheckListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnKanri_no = MyBase.Columns("Kanri_no")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnStatus_cd = MyBase.Columns("Status_cd")
            Me.columnDen_toiawase = MyBase.Columns("Den_toiawase")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columnprint_dt = MyBase.Columns("print_dt")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_tel = MyBase.Columns("irai_tel")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columndentype = MyBase.Columns("dentype")
            Me.columndenname = MyBase.Columns("denname")
            Me.columnkibo_hi = MyBase.Columns("kibo_hi")
            Me.columnsyohin_name1 = MyBase.Columns("syohin_name1")
            Me.columntodoke_tel = MyBase.Columns("todoke_tel")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columnsyohin_name2 = MyBase.Columns("syohin_name2")
            Me.columnhaitatsu_kibo_dt = MyBase.Columns("haitatsu_kibo_dt")
            Me.columnSyohin_su1 = MyBase.Columns("Syohin_su1")
            Me.columnSyohin_su2 = MyBase.Columns("Syohin_su2")
            Me.columnsyohin_name3 = MyBase.Columns("syohin_name3")
            Me.columnSyohin_su3 = MyBase.Columns("Syohin_su3")
            Me.columntodoke_kana = MyBase.Columns("todoke_kana")
            Me.columnirai_kana = MyBase.Columns("irai_kana")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columnbiko = MyBase.Columns("biko")
            Me.columntekiyo_cd = MyBase.Columns("tekiyo_cd")
            Me.columnhassou_kbn = MyBase.Columns("hassou_kbn")
            Me.columndt_name = MyBase.Columns("dt_name")
            Me.columnhassou_jokyo = MyBase.Columns("hassou_jokyo")
            Me.columnhasou_dt = MyBase.Columns("hasou_dt")
            Me.columnirai_colorcd = MyBase.Columns("irai_colorcd")
            Me.columntodoke_colorcd = MyBase.Columns("todoke_colorcd")
            Me.columnirai_add1 = MyBase.Columns("irai_add1")
            Me.columnirai_add2 = MyBase.Columns("irai_add2")
            Me.columnirai_add3 = MyBase.Columns("irai_add3")
            Me.columnirai_kaisya = MyBase.Columns("irai_kaisya")
            Me.columntodoke_add1 = MyBase.Columns("todoke_add1")
            Me.columntodoke_add2 = MyBase.Columns("todoke_add2")
            Me.columntodoke_add3 = MyBase.Columns("todoke_add3")
            Me.columntodoke_kaisya = MyBase.Columns("todoke_kaisya")
            Me.columnyotei_dt = MyBase.Columns("yotei_dt")
            Me.columnkibo_jikan = MyBase.Columns("kibo_jikan")
            Me.columnnoshi_name = MyBase.Columns("noshi_name")
            Me.columntax = MyBase.Columns("tax")
            Me.columntax_kbn = MyBase.Columns("tax_kbn")
            Me.columndaibiki_amount = MyBase.Columns("daibiki_amount")
            Me.columnsyokei = MyBase.Columns("syokei")
            Me.columntani = MyBase.Columns("tani")
            Me.columnirai_name2 = MyBase.Columns("irai_name2")
            Me.columntodoke_name2 = MyBase.Columns("todoke_name2")
            Me.columntani2 = MyBase.Columns("tani2")
            Me.columntani3 = MyBase.Columns("tani3")
        End Sub
        
    End Class
    
End Class
