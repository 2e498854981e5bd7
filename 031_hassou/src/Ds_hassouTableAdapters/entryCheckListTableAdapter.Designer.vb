Namespace Ds_hassouTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class entryCheckListTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "entryCheckList"
            tableMapping.ColumnMappings.Add("Denno", "Denno")
            tableMapping.ColumnMappings.Add("uketuke_dt", "uketuke_dt")
            tableMapping.ColumnMappings.Add("row_no", "row_no")
            tableMapping.ColumnMappings.Add("seikyusaki_id", "seikyusaki_id")
            tableMapping.ColumnMappings.Add("seikyusaki_name", "seikyusaki_name")
            tableMapping.ColumnMappings.Add("seikyusaki_zip", "seikyusaki_zip")
            tableMapping.ColumnMappings.Add("seikyusaki_add1", "seikyusaki_add1")
            tableMapping.ColumnMappings.Add("seikyusaki_add2", "seikyusaki_add2")
            tableMapping.ColumnMappings.Add("seikyusaki_add3", "seikyusaki_add3")
            tableMapping.ColumnMappings.Add("seikyusaki_tel", "seikyusaki_tel")
            tableMapping.ColumnMappings.Add("seikyusaki_fax", "seikyusaki_fax")
            tableMapping.ColumnMappings.Add("seikyusaki_name2", "seikyusaki_name2")
            tableMapping.ColumnMappings.Add("customer_nyukin", "customer_nyukin")
            tableMapping.ColumnMappings.Add("nyukin_name", "nyukin_name")
            tableMapping.ColumnMappings.Add("irainusi_id", "irainusi_id")
            tableMapping.ColumnMappings.Add("irainusi_name", "irainusi_name")
            tableMapping.ColumnMappings.Add("irainusi_zip", "irainusi_zip")
            tableMapping.ColumnMappings.Add("irainusi_add1", "irainusi_add1")
            tableMapping.ColumnMappings.Add("irainusi_add2", "irainusi_add2")
            tableMapping.ColumnMappings.Add("irainusi_add3", "irainusi_add3")
            tableMapping.ColumnMappings.Add("irainusi_tel", "irainusi_tel")
            tableMapping.ColumnMappings.Add("irainusi_fax", "irainusi_fax")
            tableMapping.ColumnMappings.Add("irainusi_name2", "irainusi_name2")
            tableMapping.ColumnMappings.Add("seikyu_cd", "seikyu_cd")
            tableMapping.ColumnMappings.Add("biko", "biko")
            tableMapping.ColumnMappings.Add("todokesaki_id", "todokesaki_id")
            tableMapping.ColumnMappings.Add("todokesaki_name", "todokesaki_name")
            tableMapping.ColumnMappings.Add("todokesaki_zip", "todokesaki_zip")
            tableMapping.ColumnMappings.Add("todokesaki_add1", "todokesaki_add1")
            tableMapping.ColumnMappings.Add("todokesaki_add2", "todokesaki_add2")
            tableMapping.ColumnMappings.Add("todokesaki_add3", "todokesaki_add3")
            tableMapping.ColumnMappings.Add("todokesaki_tel", "todokesaki_tel")
            tableMapping.ColumnMappings.Add("todokesaki_fax", "todokesaki_fax")
            tableMapping.ColumnMappings.Add("todokesaki_name2", "todokesaki_name2")
            tableMapping.ColumnMappings.Add("syohin_id1", "syohin_id1")
            tableMapping.ColumnMappings.Add("Syohin_su1", "Syohin_su1")
            tableMapping.ColumnMappings.Add("Syohin_tanka1", "Syohin_tanka1")
            tableMapping.ColumnMappings.Add("Syohin_amount1", "Syohin_amount1")
            tableMapping.ColumnMappings.Add("denname", "denname")
            tableMapping.ColumnMappings.Add("gyosya_name", "gyosya_name")
            tableMapping.ColumnMappings.Add("Soryo", "Soryo")
            tableMapping.ColumnMappings.Add("kibo_hi", "kibo_hi")
            tableMapping.ColumnMappings.Add("kibo_jikan", "kibo_jikan")
            tableMapping.ColumnMappings.Add("syohin_id2", "syohin_id2")
            tableMapping.ColumnMappings.Add("Syohin_su2", "Syohin_su2")
            tableMapping.ColumnMappings.Add("Syohin_tanka2", "Syohin_tanka2")
            tableMapping.ColumnMappings.Add("Syohin_amount2", "Syohin_amount2")
            tableMapping.ColumnMappings.Add("nosi", "nosi")
            tableMapping.ColumnMappings.Add("noshi_name", "noshi_name")
            tableMapping.ColumnMappings.Add("tekiyo_cd", "tekiyo_cd")
            tableMapping.ColumnMappings.Add("tekiyo_name", "tekiyo_name")
            tableMapping.ColumnMappings.Add("hasoudt", "hasoudt")
            tableMapping.ColumnMappings.Add("kibodt", "kibodt")
            tableMapping.ColumnMappings.Add("syohin_id3", "syohin_id3")
            tableMapping.ColumnMappings.Add("Syohin_su3", "Syohin_su3")
            tableMapping.ColumnMappings.Add("Syohin_tanka3", "Syohin_tanka3")
            tableMapping.ColumnMappings.Add("Syohin_amount3", "Syohin_amount3")
            tableMapping.ColumnMappings.Add("syohin_name1", "syohin_name1")
            tableMapping.ColumnMappings.Add("syohin_name2", "syohin_name2")
            tableMapping.ColumnMappings.Add("syohin_name3", "syohin_name3")
            tableMapping.ColumnMappings.Add("comment1", "comment1")
            tableMapping.ColumnMappings.Add("comment2", "comment2")
            tableMapping.ColumnMappings.Add("comment3", "comment3")
            tableMapping.ColumnMappings.Add("dentoiawase", "dentoiawase")
            tableMapping.ColumnMappings.Add("company_cd", "company_cd")
            tableMapping.ColumnMappings.Add("krenraku_flg", "krenraku_flg")
            tableMapping.ColumnMappings.Add("yrenraku_flg", "yrenraku_flg")
            tableMapping.ColumnMappings.Add("ycomment1", "ycomment1")
            tableMapping.ColumnMappings.Add("ycomment2", "ycomment2")
            tableMapping.ColumnMappings.Add("ycomment3", "ycomment3")
            tableMapping.ColumnMappings.Add("yotei_dt", "yotei_dt")
            tableMapping.ColumnMappings.Add("kconnect_type", "kconnect_type")
            tableMapping.ColumnMappings.Add("yconnect_type", "yconnect_type")
            tableMapping.ColumnMappings.Add("yhina_id", "yhina_id")
            tableMapping.ColumnMappings.Add("khina_id", "khina_id")
            tableMapping.ColumnMappings.Add("seikyusaki_mail", "seikyusaki_mail")
            tableMapping.ColumnMappings.Add("seikyusaki_kana", "seikyusaki_kana")
            tableMapping.ColumnMappings.Add("irainusi_kana", "irainusi_kana")
            tableMapping.ColumnMappings.Add("todokesaki_kana", "todokesaki_kana")
            tableMapping.ColumnMappings.Add("irainusi_keitai", "irainusi_keitai")
            tableMapping.ColumnMappings.Add("sort_no", "sort_no")
            tableMapping.ColumnMappings.Add("irainusi_keisyo", "irainusi_keisyo")
            tableMapping.ColumnMappings.Add("todokesaki_keisyo", "todokesaki_keisyo")
            tableMapping.ColumnMappings.Add("todokesaki_keitai", "todokesaki_keitai")
            tableMapping.ColumnMappings.Add("totalamount", "totalamount")
            tableMapping.ColumnMappings.Add("tax", "tax")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TAKUHAIPConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT            Buy.Denno, CONVERT(nvarchar, Buy.den_toroku_dt, 111) AS uketuke_dt, Buy_detail.row_no, seikyusaki.Customer_id AS seikyusaki_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, seikyusaki.Customer_fax AS seikyusaki_fax, buy_detail.sort_no," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "seikyusaki.customer_kana as seikyusaki_kana," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        seikyusaki.Customer_name2 AS seikyusaki_name2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "seikyusaki.customer_nyukin, nyukin.nyukin_name," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Buy.Customer_id AS irainusi_id, Buy.Customer_name AS irainusi_name, Buy.Customer_zip AS irainusi_zip, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy.Customer_add1 AS irainusi_add1, Buy.Customer_add2 AS irainusi_add2, Buy.Customer_add3 AS irainusi_add3, Buy.Customer_tel AS irainusi_tel, buy.customer_keitai as irainusi_keitai, buy.keisyo as irainusi_keisyo, buy_detail.keisyo as todokesaki_keisyo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy.Customer_fax AS irainusi_fax, Buy.Customer_name2 AS irainusi_name2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "buy.customer_kana as irainusi_kana," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Buy.seikyu_cd, Buy.biko, Buy_detail.Customer_id AS todokesaki_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Customer_name AS todokesaki_name, Buy_detail.Customer_keitai AS todokesaki_keitai, Buy_detail.Customer_add1 AS todokesaki_add1, Buy_detail.Customer_zip AS todokesaki_zip," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Customer_add2 AS todokesaki_add2, Buy_detail.Customer_add3 AS todokesaki_add3, Buy_detail.Customer_tel AS todokesaki_tel, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "buy_detail.customer_kana as todokesaki_kana," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Customer_fax AS todokesaki_fax, Buy_detail.Customer_name2 AS todokesaki_name2, Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.Syohin_tanka1, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Syohin_amount1, DenType.denname, m_gyosya.gyosya_name, Buy_detail.Soryo, Buy_detail.kibo_hi, Buy_detail.kibo_jikan, Buy_detail.syohin_id2, Buy_detail.Syohin_su2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Syohin_tanka2, Buy_detail.Syohin_amount2, Buy_detail.nosi, m_noshi.noshi_name, Buy_detail.tekiyo_cd, m_tekiyo.tekiyo_name, CONVERT(nvarchar, Buy_detail.hasou_dt, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        111) AS hasoudt, CONVERT(nvarchar, Buy_detail.haitatsu_kibo_dt, 111) AS kibodt, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, Buy_detail.Syohin_tanka3, Buy_detail.Syohin_amount3," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Buy_detail.syohin_name1, Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy_detail.kcomment1 AS comment1, Buy_detail.kcomment2 AS comment2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.kcomment3 AS comment3, dbo.dentoiawase(Buy_detail.Denno, Buy_detail.den_toroku_dt, Buy_detail.row_no, buy_detail.company_cd) AS dentoiawase, Buy.company_cd, Buy_detail.krenraku_flg, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.yrenraku_flg, Buy_detail.ycomment1, Buy_detail.ycomment2, Buy_detail.ycomment3, Buy_detail.yotei_dt, Buy_detail.kconnect_type, Buy_detail.yconnect_type, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.yhina_id, Buy_detail.khina_id, seikyusaki.Customer_email AS seikyusaki_mail, buy_detail.syohin_amount1 + buy_detail.syohin_amount2 + buy_detail.syohin_amount3 + buy_detail.soryo totalamount, dbo.GetTax(buy_detail.company_cd, buy_detail.syohin_amount1 + buy_detail.syohin_amount2 + buy_detail.syohin_amount3 + buy_detail.soryo) tax" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              Buy INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail ON Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt AND Buy.company_cd = Buy_detail.company_cd LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Customer AS seikyusaki ON Buy.company_cd = seikyusaki.company_cd AND Buy.seikyu_cd = seikyusaki.Customer_id " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "left outer join nyukin on nyukin.company_cd = seikyusaki.company_cd and nyukin.nyukin_cd = seikyusaki.customer_nyukin " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        DenType ON Buy_detail.company_cd = DenType.company_cd AND Buy_detail.dentype = DenType.dentype LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_gyosya ON DenType.gyosya_cd = m_gyosya.gyosya_cd LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_tekiyo ON Buy_detail.company_cd = m_tekiyo.company_cd AND Buy_detail.tekiyo_cd = m_tekiyo.tekiyo_cd LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_noshi ON Buy_detail.company_cd = m_noshi.company_cd AND Buy_detail.nosi = m_noshi.noshi_cd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Where buy.denno = @denno and buy.den_toroku_dt = @dendt and buy.company_cd = @comp"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@denno", Global.System.Data.SqlDbType.Decimal, 9, Global.System.Data.ParameterDirection.Input, 11, 0, "Denno", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@dendt", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "den_toroku_dt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@comp", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "company_cd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT            Buy.Denno, CONVERT(nvarchar, Buy.den_toroku_dt, 111) AS uketuke_dt, Buy_detail.row_no, seikyusaki.Customer_id AS seikyusaki_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, seikyusaki.Customer_fax AS seikyusaki_fax, buy_detail.sort_no," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "seikyusaki.customer_kana as seikyusaki_kana," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        seikyusaki.Customer_name2 AS seikyusaki_name2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "seikyusaki.customer_nyukin, nyukin.nyukin_name," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Buy.Customer_id AS irainusi_id, Buy.Customer_name AS irainusi_name, Buy.Customer_zip AS irainusi_zip, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy.Customer_add1 AS irainusi_add1, Buy.Customer_add2 AS irainusi_add2, Buy.Customer_add3 AS irainusi_add3, Buy.Customer_tel AS irainusi_tel, buy.customer_keitai as irainusi_keitai, buy.keisyo as irainusi_keisyo, buy_detail.keisyo as todokesaki_keisyo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy.Customer_fax AS irainusi_fax, Buy.Customer_name2 AS irainusi_name2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "buy.customer_kana as irainusi_kana," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "Buy.seikyu_cd, Buy.biko, Buy_detail.Customer_id AS todokesaki_id, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Customer_name AS todokesaki_name, Buy_detail.Customer_keitai AS todokesaki_keitai, Buy_detail.Customer_add1 AS todokesaki_add1, Buy_detail.Customer_zip AS todokesaki_zip," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Customer_add2 AS todokesaki_add2, Buy_detail.Customer_add3 AS todokesaki_add3, Buy_detail.Customer_tel AS todokesaki_tel, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "buy_detail.customer_kana as todokesaki_kana," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Customer_fax AS todokesaki_fax, Buy_detail.Customer_name2 AS todokesaki_name2, Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.Syohin_tanka1, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Syohin_amount1, DenType.denname, m_gyosya.gyosya_name, Buy_detail.Soryo, Buy_detail.kibo_hi, Buy_detail.kibo_jikan, Buy_detail.syohin_id2, Buy_detail.Syohin_su2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.Syohin_tanka2, Buy_detail.Syohin_amount2, Buy_detail.nosi, m_noshi.noshi_name, Buy_detail.tekiyo_cd, m_tekiyo.tekiyo_name, CONVERT(nvarchar, Buy_detail.hasou_dt, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        111) AS hasoudt, CONVERT(nvarchar, Buy_detail.haitatsu_kibo_dt, 111) AS kibodt, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, Buy_detail.Syohin_tanka3, Buy_detail.Syohin_amount3," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Buy_detail.syohin_name1, Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy_detail.kcomment1 AS comment1, Buy_detail.kcomment2 AS comment2, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.kcomment3 AS comment3, dbo.dentoiawase(Buy_detail.Denno, Buy_detail.den_toroku_dt, Buy_detail.row_no, buy_detail.company_cd) AS dentoiawase, Buy.company_cd, Buy_detail.krenraku_flg, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.yrenraku_flg, Buy_detail.ycomment1, Buy_detail.ycomment2, Buy_detail.ycomment3, Buy_detail.yotei_dt, Buy_detail.kconnect_type, Buy_detail.yconnect_type, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail.yhina_id, Buy_detail.khina_id, seikyusaki.Customer_email AS seikyusaki_mail, buy_detail.syohin_amount1 + buy_detail.syohin_amount2 + buy_detail.syohin_amount3 + buy_detail.soryo totalamount, dbo.GetTax(buy_detail.company_cd, buy_detail.syohin_amount1 + buy_detail.syohin_amount2 + buy_detail.syohin_amount3 + buy_detail.soryo) tax" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM              Buy INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Buy_detail ON Buy.Denno = Buy_detail.Denno AND Buy.den_toroku_dt = Buy_detail.den_toroku_dt AND Buy.company_cd = Buy_detail.company_cd LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        Customer AS seikyusaki ON Buy.company_cd = seikyusaki.company_cd AND Buy.seikyu_cd = seikyusaki.Customer_id " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "left outer join nyukin on nyukin.company_cd = seikyusaki.company_cd and nyukin.nyukin_cd = seikyusaki.customer_nyukin " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        DenType ON Buy_detail.company_cd = DenType.company_cd AND Buy_detail.dentype = DenType.dentype LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_gyosya ON DenType.gyosya_cd = m_gyosya.gyosya_cd LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_tekiyo ON Buy_detail.company_cd = m_tekiyo.company_cd AND Buy_detail.tekiyo_cd = m_tekiyo.tekiyo_cd LEFT OUTER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                        m_noshi ON Buy_detail.company_cd = m_noshi.company_cd AND Buy_detail.nosi = m_noshi.noshi_cd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                " inner join w_hasou_list on w_hasou_list.denno = buy.denno and w_hasou_list.den_toroku_dt = buy.den_toroku_dt and w_hasou_list.row_no = buy_detail.row_no and w_hasou_list.company_cd = buy.company_cd and w_hasou_list.sysuser = suser_sname()"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Ds_hassou.entryCheckListDataTable, ByVal denno As Decimal, ByVal dendt As Date, ByVal comp As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dendt,Date)
            If (comp Is Nothing) Then
                Throw New Global.System.ArgumentNullException("comp")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(comp,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal denno As Decimal, ByVal dendt As Date, ByVal comp As String) As Ds_hassou.entryCheckListDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(denno,Decimal)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dendt,Date)
            If (comp Is Nothing) Then
                Throw New Global.System.ArgumentNullException("comp")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(comp,String)
            End If
            Dim dataTable As Ds_hassou.entryCheckListDataTable = New Ds_hassou.entryCheckListDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As Ds_hassou.entryCheckListDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy() As Ds_hassou.entryCheckListDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Dim dataTable As Ds_hassou.entryCheckListDataTable = New Ds_hassou.entryCheckListDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        Public Property CommandTimeout() As Integer
            Get
                Return CType(Me.CommandCollection(0),Global.System.Data.SqlClient.SqlCommand).CommandTimeout
            End Get
            Set
                Dim i As Integer
                For i = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
    End Class
    
End Namespace
