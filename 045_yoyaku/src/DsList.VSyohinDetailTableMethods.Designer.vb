Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class v_syohin_detailDataTable
        Inherits Global.System.Data.TypedTableBase(Of v_syohin_detailRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addv_syohin_detailRow(ByVal sortno As Integer, ByVal company_cd As String, ByVal syohin_id As String, ByVal miwari_su As Decimal, ByVal total_su As Decimal, ByVal su1 As Decimal, ByVal su2 As Decimal, ByVal su3 As Decimal, ByVal su4 As Decimal, ByVal su5 As Decimal, ByVal su6 As Decimal, ByVal su7 As Decimal, ByVal su8 As Decimal, ByVal su9 As Decimal, ByVal su10 As Decimal, ByVal su11 As Decimal, ByVal su12 As Decimal, ByVal su13 As Decimal, ByVal su14 As Decimal, ByVal su15 As Decimal, ByVal su16 As Decimal, ByVal su17 As Decimal, ByVal su18 As Decimal, ByVal su19 As Decimal, ByVal su20 As Decimal, ByVal su21 As Decimal, ByVal su22 As Decimal, ByVal su23 As Decimal, ByVal su24 As Decimal, ByVal su25 As Decimal, ByVal su26 As Decimal, ByVal su27 As Decimal, ByVal su28 As Decimal, ByVal su29 As Decimal, ByVal su30 As Decimal, ByVal su31 As Decimal, ByVal su32 As Decimal, ByVal su33 As Decimal, ByVal su34 As Decimal, ByVal su35 As Decimal, ByVal su36 As Decimal, ByVal su37 As Decimal, ByVal su38 As Decimal, ByVal su39 As Decimal, ByVal su40 As Decimal, ByVal su41 As Decimal, ByVal su42 As Decimal, ByVal syohin_name As String, ByVal searchcd As String, ByVal d1 As Date, ByVal d2 As Date, ByVal d3 As Date, ByVal d4 As Date, ByVal d5 As Date, ByVal d6 As Date, ByVal d7 As Date, ByVal d8 As Date, ByVal d9 As Date, ByVal d10 As Date, ByVal d11 As Date, ByVal d12 As Date, ByVal d13 As Date, ByVal d14 As Date, ByVal d15 As Date, ByVal d16 As Date, ByVal d17 As Date, ByVal d18 As Date, ByVal d19 As Date, ByVal d20 As Date, ByVal d21 As Date, ByVal d22 As Date, ByVal d23 As Date, ByVal d24 As Date, ByVal d25 As Date, ByVal d26 As Date, ByVal d27 As Date, ByVal d28 As Date, ByVal d29 As Date, ByVal d30 As Date, ByVal d31 As Date, ByVal d32 As Date, ByVal d33 As Date, ByVal d34 As Date, ByVal d35 As Date, ByVal d36 As Date, ByVal d37 As Date, ByVal d38 As Date, ByVal d39 As Date, ByVal d40 As Date, ByVal d41 As Date, ByVal d42 As Date, ByVal company_name As String) As v_syohin_detailRow
            Dim rowv_syohin_detailRow As v_syohin_detailRow = CType(Me.NewRow,v_syohin_detailRow)
            Dim columnValuesArray() As Object = New Object() {sortno, company_cd, syohin_id, miwari_su, total_su, su1, su2, su3, su4, su5, su6, su7, su8, su9, su10, su11, su12, su13, su14, su15, su16, su17, su18, su19, su20, su21, su22, su23, su24, su25, su26, su27, su28, su29, su30, su31, su32, su33, su34, su35, su36, su37, su38, su39, su40, su41, su42, syohin_name, searchcd, d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, d13, d14, d15, d16, d17, d18, d19, d20, d21, d22, d23, d24, d25, d26, d27, d28, d29, d30, d31, d32, d33, d34, d35, d36, d37, d38, d39, d40, d41, d42, company_name}
            rowv_syohin_detailRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowv_syohin_detailRow)
            Return rowv_syohin_detailRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As v_syohin_detailDataTable = CType(MyBase.Clone,v_syohin_detailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New v_syohin_detailDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsortno = MyBase.Columns("sortno")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnsyohin_id = MyBase.Columns("syohin_id")
            Me.columnmiwari_su = MyBase.Columns("miwari_su")
            Me.columntotal_su = MyBase.Columns("total_su")
            Me.columnsu1 = MyBase.Columns("su1")
            Me.columnsu2 = MyBase.Columns("su2")
            Me.columnsu3 = MyBase.Columns("su3")
            Me.columnsu4 = MyBase.Columns("su4")
            Me.columnsu5 = MyBase.Columns("su5")
            Me.columnsu6 = MyBase.Columns("su6")
            Me.columnsu7 = MyBase.Columns("su7")
            Me.columnsu8 = MyBase.Columns("su8")
            Me.columnsu9 = MyBase.Columns("su9")
            Me.columnsu10 = MyBase.Columns("su10")
            Me.columnsu11 = MyBase.Columns("su11")
            Me.columnsu12 = MyBase.Columns("su12")
            Me.columnsu13 = MyBase.Columns("su13")
            Me.columnsu14 = MyBase.Columns("su14")
            Me.columnsu15 = MyBase.Columns("su15")
            Me.columnsu16 = MyBase.Columns("su16")
            Me.columnsu17 = MyBase.Columns("su17")
            Me.columnsu18 = MyBase.Columns("su18")
            Me.columnsu19 = MyBase.Columns("su19")
            Me.columnsu20 = MyBase.Columns("su20")
            Me.columnsu21 = MyBase.Columns("su21")
            Me.columnsu22 = MyBase.Columns("su22")
            Me.columnsu23 = MyBase.Columns("su23")
            Me.columnsu24 = MyBase.Columns("su24")
            Me.columnsu25 = MyBase.Columns("su25")
            Me.columnsu26 = MyBase.Columns("su26")
            Me.columnsu27 = MyBase.Columns("su27")
            Me.columnsu28 = MyBase.Columns("su28")
            Me.columnsu29 = MyBase.Columns("su29")
            Me.columnsu30 = MyBase.Columns("su30")
            Me.columnsu31 = MyBase.Columns("su31")
            Me.columnsu32 = MyBase.Columns("su32")
            Me.columnsu33 = MyBase.Columns("su33")
            Me.columnsu34 = MyBase.Columns("su34")
            Me.columnsu35 = MyBase.Columns("su35")
            Me.columnsu36 = MyBase.Columns("su36")
            Me.columnsu37 = MyBase.Columns("su37")
            Me.columnsu38 = MyBase.Columns("su38")
            Me.columnsu39 = MyBase.Columns("su39")
            Me.columnsu40 = MyBase.Columns("su40")
            Me.columnsu41 = MyBase.Columns("su41")
            Me.columnsu42 = MyBase.Columns("su42")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsearchcd = MyBase.Columns("searchcd")
            Me.columnd1 = MyBase.Columns("d1")
            Me.columnd2 = MyBase.Columns("d2")
            Me.columnd3 = MyBase.Columns("d3")
            Me.columnd4 = MyBase.Columns("d4")
            Me.columnd5 = MyBase.Columns("d5")
            Me.columnd6 = MyBase.Columns("d6")
            Me.columnd7 = MyBase.Columns("d7")
            Me.columnd8 = MyBase.Columns("d8")
            Me.columnd9 = MyBase.Columns("d9")
            Me.columnd10 = MyBase.Columns("d10")
            Me.columnd11 = MyBase.Columns("d11")
            Me.columnd12 = MyBase.Columns("d12")
            Me.columnd13 = MyBase.Columns("d13")
            Me.columnd14 = MyBase.Columns("d14")
            Me.columnd15 = MyBase.Columns("d15")
            Me.columnd16 = MyBase.Columns("d16")
            Me.columnd17 = MyBase.Columns("d17")
            Me.columnd18 = MyBase.Columns("d18")
            Me.columnd19 = MyBase.Columns("d19")
            Me.columnd20 = MyBase.Columns("d20")
            Me.columnd21 = MyBase.Columns("d21")
            Me.columnd22 = MyBase.Columns("d22")
            Me.columnd23 = MyBase.Columns("d23")
            Me.columnd24 = MyBase.Columns("d24")
            Me.columnd25 = MyBase.Columns("d25")
            Me.columnd26 = MyBase.Columns("d26")
            Me.columnd27 = MyBase.Columns("d27")
            Me.columnd28 = MyBase.Columns("d28")
            Me.columnd29 = MyBase.Columns("d29")
            Me.columnd30 = MyBase.Columns("d30")
            Me.columnd31 = MyBase.Columns("d31")
            Me.columnd32 = MyBase.Columns("d32")
            Me.columnd33 = MyBase.Columns("d33")
            Me.columnd34 = MyBase.Columns("d34")
            Me.columnd35 = MyBase.Columns("d35")
            Me.columnd36 = MyBase.Columns("d36")
            Me.columnd37 = MyBase.Columns("d37")
            Me.columnd38 = MyBase.Columns("d38")
            Me.columnd39 = MyBase.Columns("d39")
            Me.columnd40 = MyBase.Columns("d40")
            Me.columnd41 = MyBase.Columns("d41")
            Me.columnd42 = MyBase.Columns("d42")
            Me.columncompany_name = MyBase.Columns("company_name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsortno = New Global.System.Data.DataColumn("sortno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsortno)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnsyohin_id = New Global.System.Data.DataColumn("syohin_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id)
            Me.columnmiwari_su = New Global.System.Data.DataColumn("miwari_su", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiwari_su)
            Me.columntotal_su = New Global.System.Data.DataColumn("total_su", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal_su)
            Me.columnsu1 = New Global.System.Data.DataColumn("su1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu1)
            Me.columnsu2 = New Global.System.Data.DataColumn("su2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu2)
            Me.columnsu3 = New Global.System.Data.DataColumn("su3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu3)
            Me.columnsu4 = New Global.System.Data.DataColumn("su4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu4)
            Me.columnsu5 = New Global.System.Data.DataColumn("su5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu5)
            Me.columnsu6 = New Global.System.Data.DataColumn("su6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu6)
            Me.columnsu7 = New Global.System.Data.DataColumn("su7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu7)
            Me.columnsu8 = New Global.System.Data.DataColumn("su8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu8)
            Me.columnsu9 = New Global.System.Data.DataColumn("su9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu9)
            Me.columnsu10 = New Global.System.Data.DataColumn("su10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu10)
            Me.columnsu11 = New Global.System.Data.DataColumn("su11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu11)
            Me.columnsu12 = New Global.System.Data.DataColumn("su12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu12)
            Me.columnsu13 = New Global.System.Data.DataColumn("su13", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu13)
            Me.columnsu14 = New Global.System.Data.DataColumn("su14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu14)
            Me.columnsu15 = New Global.System.Data.DataColumn("su15", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu15)
            Me.columnsu16 = New Global.System.Data.DataColumn("su16", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu16)
            Me.columnsu17 = New Global.System.Data.DataColumn("su17", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu17)
            Me.columnsu18 = New Global.System.Data.DataColumn("su18", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu18)
            Me.columnsu19 = New Global.System.Data.DataColumn("su19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu19)
            Me.columnsu20 = New Global.System.Data.DataColumn("su20", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu20)
            Me.columnsu21 = New Global.System.Data.DataColumn("su21", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu21)
            Me.columnsu22 = New Global.System.Data.DataColumn("su22", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu22)
            Me.columnsu23 = New Global.System.Data.DataColumn("su23", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu23)
            Me.columnsu24 = New Global.System.Data.DataColumn("su24", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu24)
            Me.columnsu25 = New Global.System.Data.DataColumn("su25", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu25)
            Me.columnsu26 = New Global.System.Data.DataColumn("su26", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu26)
            Me.columnsu27 = New Global.System.Data.DataColumn("su27", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu27)
            Me.columnsu28 = New Global.System.Data.DataColumn("su28", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu28)
            Me.columnsu29 = New Global.System.Data.DataColumn("su29", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu29)
            Me.columnsu30 = New Global.System.Data.DataColumn("su30", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu30)
            Me.columnsu31 = New Global.System.Data.DataColumn("su31", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu31)
            Me.columnsu32 = New Global.System.Data.DataColumn("su32", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu32)
            Me.columnsu33 = New Global.System.Data.DataColumn("su33", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu33)
            Me.columnsu34 = New Global.System.Data.DataColumn("su34", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu34)
            Me.columnsu35 = New Global.System.Data.DataColumn("su35", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu35)
            Me.columnsu36 = New Global.System.Data.DataColumn("su36", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu36)
            Me.columnsu37 = New Global.System.Data.DataColumn("su37", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu37)
            Me.columnsu38 = New Global.System.Data.DataColumn("su38", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu38)
            Me.columnsu39 = New Global.System.Data.DataColumn("su39", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu39)
            Me.columnsu40 = New Global.System.Data.DataColumn("su40", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu40)
            Me.columnsu41 = New Global.System.Data.DataColumn("su41", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu41)
            Me.columnsu42 = New Global.System.Data.DataColumn("su42", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu42)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columnsearchcd = New Global.System.Data.DataColumn("searchcd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsearchcd)
            Me.columnd1 = New Global.System.Data.DataColumn("d1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd1)
            Me.columnd2 = New Global.System.Data.DataColumn("d2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd2)
            Me.columnd3 = New Global.System.Data.DataColumn("d3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd3)
            Me.columnd4 = New Global.System.Data.DataColumn("d4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd4)
            Me.columnd5 = New Global.System.Data.DataColumn("d5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd5)
            Me.columnd6 = New Global.System.Data.DataColumn("d6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd6)
            Me.columnd7 = New Global.System.Data.DataColumn("d7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd7)
            Me.columnd8 = New Global.System.Data.DataColumn("d8", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd8)
            Me.columnd9 = New Global.System.Data.DataColumn("d9", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd9)
            Me.columnd10 = New Global.System.Data.DataColumn("d10", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd10)
            Me.columnd11 = New Global.System.Data.DataColumn("d11", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd11)
            Me.columnd12 = New Global.System.Data.DataColumn("d12", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd12)
            Me.columnd13 = New Global.System.Data.DataColumn("d13", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd13)
            Me.columnd14 = New Global.System.Data.DataColumn("d14", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd14)
            Me.columnd15 = New Global.System.Data.DataColumn("d15", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd15)
            Me.columnd16 = New Global.System.Data.DataColumn("d16", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd16)
            Me.columnd17 = New Global.System.Data.DataColumn("d17", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd17)
            Me.columnd18 = New Global.System.Data.DataColumn("d18", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd18)
            Me.columnd19 = New Global.System.Data.DataColumn("d19", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd19)
            Me.columnd20 = New Global.System.Data.DataColumn("d20", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd20)
            Me.columnd21 = New Global.System.Data.DataColumn("d21", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd21)
            Me.columnd22 = New Global.System.Data.DataColumn("d22", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd22)
            Me.columnd23 = New Global.System.Data.DataColumn("d23", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd23)
            Me.columnd24 = New Global.System.Data.DataColumn("d24", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd24)
            Me.columnd25 = New Global.System.Data.DataColumn("d25", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd25)
            Me.columnd26 = New Global.System.Data.DataColumn("d26", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd26)
            Me.columnd27 = New Global.System.Data.DataColumn("d27", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd27)
            Me.columnd28 = New Global.System.Data.DataColumn("d28", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd28)
            Me.columnd29 = New Global.System.Data.DataColumn("d29", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd29)
            Me.columnd30 = New Global.System.Data.DataColumn("d30", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd30)
            Me.columnd31 = New Global.System.Data.DataColumn("d31", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd31)
            Me.columnd32 = New Global.System.Data.DataColumn("d32", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd32)
            Me.columnd33 = New Global.System.Data.DataColumn("d33", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd33)
            Me.columnd34 = New Global.System.Data.DataColumn("d34", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd34)
            Me.columnd35 = New Global.System.Data.DataColumn("d35", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd35)
            Me.columnd36 = New Global.System.Data.DataColumn("d36", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd36)
            Me.columnd37 = New Global.System.Data.DataColumn("d37", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd37)
            Me.columnd38 = New Global.System.Data.DataColumn("d38", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd38)
            Me.columnd39 = New Global.System.Data.DataColumn("d39", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd39)
            Me.columnd40 = New Global.System.Data.DataColumn("d40", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd40)
            Me.columnd41 = New Global.System.Data.DataColumn("d41", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd41)
            Me.columnd42 = New Global.System.Data.DataColumn("d42", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd42)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columnsortno.ReadOnly = true
            Me.columncompany_cd.ReadOnly = true
            Me.columncompany_cd.MaxLength = 10
            Me.columnsyohin_id.ReadOnly = true
            Me.columnsyohin_id.MaxLength = 13
            Me.columnmiwari_su.ReadOnly = true
            Me.columntotal_su.ReadOnly = true
            Me.columnsu1.ReadOnly = true
            Me.columnsu2.ReadOnly = true
            Me.columnsu3.ReadOnly = true
            Me.columnsu4.ReadOnly = true
            Me.columnsu5.ReadOnly = true
            Me.columnsu6.ReadOnly = true
            Me.columnsu7.ReadOnly = true
            Me.columnsu8.ReadOnly = true
            Me.columnsu9.ReadOnly = true
            Me.columnsu10.ReadOnly = true
            Me.columnsu11.ReadOnly = true
            Me.columnsu12.ReadOnly = true
            Me.columnsu13.ReadOnly = true
            Me.columnsu14.ReadOnly = true
            Me.columnsu15.ReadOnly = true
            Me.columnsu16.ReadOnly = true
            Me.columnsu17.ReadOnly = true
            Me.columnsu18.ReadOnly = true
            Me.columnsu19.ReadOnly = true
            Me.columnsu20.ReadOnly = true
            Me.columnsu21.ReadOnly = true
            Me.columnsu22.ReadOnly = true
            Me.columnsu23.ReadOnly = true
            Me.columnsu24.ReadOnly = true
            Me.columnsu25.ReadOnly = true
            Me.columnsu26.ReadOnly = true
            Me.columnsu27.ReadOnly = true
            Me.columnsu28.ReadOnly = true
            Me.columnsu29.ReadOnly = true
            Me.columnsu30.ReadOnly = true
            Me.columnsu31.ReadOnly = true
            Me.columnsu32.ReadOnly = true
            Me.columnsu33.ReadOnly = true
            Me.columnsu34.ReadOnly = true
            Me.columnsu35.ReadOnly = true
            Me.columnsu36.ReadOnly = true
            Me.columnsu37.ReadOnly = true
            Me.columnsu38.ReadOnly = true
            Me.columnsu39.ReadOnly = true
            Me.columnsu40.ReadOnly = true
            Me.columnsu41.ReadOnly = true
            Me.columnsu42.ReadOnly = true
            Me.columnsyohin_name.ReadOnly = true
            Me.columnsyohin_name.MaxLength = 50
            Me.columnsearchcd.ReadOnly = true
            Me.columnsearchcd.MaxLength = 5
            Me.columnd1.ReadOnly = true
            Me.columnd2.ReadOnly = true
            Me.columnd3.ReadOnly = true
            Me.columnd4.ReadOnly = true
            Me.columnd5.ReadOnly = true
            Me.columnd6.ReadOnly = true
            Me.columnd7.ReadOnly = true
            Me.columnd8.ReadOnly = true
            Me.columnd9.ReadOnly = true
            Me.columnd10.ReadOnly = true
            Me.columnd11.ReadOnly = true
            Me.columnd12.ReadOnly = true
            Me.columnd13.ReadOnly = true
            Me.columnd14.ReadOnly = true
            Me.columnd15.ReadOnly = true
            Me.columnd16.ReadOnly = true
            Me.columnd17.ReadOnly = true
            Me.columnd18.ReadOnly = true
            Me.columnd19.ReadOnly = true
            Me.columnd20.ReadOnly = true
            Me.columnd21.ReadOnly = true
            Me.columnd22.ReadOnly = true
            Me.columnd23.ReadOnly = true
            Me.columnd24.ReadOnly = true
            Me.columnd25.ReadOnly = true
            Me.columnd26.ReadOnly = true
            Me.columnd27.ReadOnly = true
            Me.columnd28.ReadOnly = true
            Me.columnd29.ReadOnly = true
            Me.columnd30.ReadOnly = true
            Me.columnd31.ReadOnly = true
            Me.columnd32.ReadOnly = true
            Me.columnd33.ReadOnly = true
            Me.columnd34.ReadOnly = true
            Me.columnd35.ReadOnly = true
            Me.columnd36.ReadOnly = true
            Me.columnd37.ReadOnly = true
            Me.columnd38.ReadOnly = true
            Me.columnd39.ReadOnly = true
            Me.columnd40.ReadOnly = true
            Me.columnd41.ReadOnly = true
            Me.columnd42.ReadOnly = true
            Me.columncompany_name.ReadOnly = true
            Me.columncompany_name.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newv_syohin_detailRow() As v_syohin_detailRow
            Return CType(Me.NewRow,v_syohin_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New v_syohin_detailRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(v_syohin_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent v_syohin_detailRowChanged(Me, New v_syohin_detailRowChangeEvent(CType(e.Row,v_syohin_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent v_syohin_detailRowChanging(Me, New v_syohin_detailRowChangeEvent(CType(e.Row,v_syohin_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent v_syohin_detailRowDeleted(Me, New v_syohin_detailRowChangeEvent(CType(e.Row,v_syohin_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent v_syohin_detailRowDeleting(Me, New v_syohin_detailRowChangeEvent(CType(e.Row,v_syohin_detailRow), e.Action))
        End Sub
        
    End Class
    
End Class
