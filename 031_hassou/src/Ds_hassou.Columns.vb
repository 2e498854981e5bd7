''' <summary>
''' The column accessors of the Ds_hassou tables that their row classes read.
''' </summary>
Partial Public Class Ds_hassou

    Partial Public Class NohinMeisaiDataTable

        Public ReadOnly Property Customer_hurikomiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_hurikomi
            End Get
        End Property

        Public ReadOnly Property Customer_nyukinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_nyukin
            End Get
        End Property

        Public ReadOnly Property Nyukin_StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNyukin_Status
            End Get
        End Property

        Public ReadOnly Property SoryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoryo
            End Get
        End Property

        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property

        Public ReadOnly Property company_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add1
            End Get
        End Property

        Public ReadOnly Property company_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add2
            End Get
        End Property

        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property

        Public ReadOnly Property company_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_fax
            End Get
        End Property

        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property

        Public ReadOnly Property company_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_tel
            End Get
        End Property

        Public ReadOnly Property company_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_zip
            End Get
        End Property

        Public ReadOnly Property daihyo_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaihyo_name
            End Get
        End Property

        Public ReadOnly Property dennameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndenname
            End Get
        End Property

        Public ReadOnly Property flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflg
            End Get
        End Property

        Public ReadOnly Property haitatsu_kibo_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatsu_kibo_dt
            End Get
        End Property

        Public ReadOnly Property irai_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add1
            End Get
        End Property

        Public ReadOnly Property irai_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add2
            End Get
        End Property

        Public ReadOnly Property irai_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add3
            End Get
        End Property

        Public ReadOnly Property irai_kaisyaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_kaisya
            End Get
        End Property

        Public ReadOnly Property irai_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_keisyo
            End Get
        End Property

        Public ReadOnly Property irai_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_tel
            End Get
        End Property

        Public ReadOnly Property juryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjuryo
            End Get
        End Property

        Public ReadOnly Property kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkbn
            End Get
        End Property

        Public ReadOnly Property kibo_hiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_hi
            End Get
        End Property

        Public ReadOnly Property narabiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnarabi
            End Get
        End Property

        Public ReadOnly Property noshi_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoshi_name
            End Get
        End Property

        Public ReadOnly Property nosiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosi
            End Get
        End Property

        Public ReadOnly Property nosiprnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosiprn
            End Get
        End Property

        Public ReadOnly Property row_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_no
            End Get
        End Property

        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property

        Public ReadOnly Property suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo
            End Get
        End Property

        Public ReadOnly Property syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name
            End Get
        End Property

        Public ReadOnly Property taniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntani
            End Get
        End Property

        Public ReadOnly Property tankaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntanka
            End Get
        End Property

        Public ReadOnly Property todoke_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add1
            End Get
        End Property

        Public ReadOnly Property todoke_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add2
            End Get
        End Property

        Public ReadOnly Property todoke_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add3
            End Get
        End Property

        Public ReadOnly Property todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_id
            End Get
        End Property

        Public ReadOnly Property todoke_kaisyaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_kaisya
            End Get
        End Property

        Public ReadOnly Property todoke_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keisyo
            End Get
        End Property

        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property

        Public ReadOnly Property todoke_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_zip
            End Get
        End Property

        Friend Sub InitVars()
            Me.columnunion_no = MyBase.Columns("union_no")
            Me.columnpagenum = MyBase.Columns("pagenum")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
            Me.columnirai_id = MyBase.Columns("irai_id")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_zip = MyBase.Columns("irai_zip")
            Me.columnirai_add1 = MyBase.Columns("irai_add1")
            Me.columnirai_add2 = MyBase.Columns("irai_add2")
            Me.columnirai_add3 = MyBase.Columns("irai_add3")
            Me.columnirai_kaisya = MyBase.Columns("irai_kaisya")
            Me.columnirai_tel = MyBase.Columns("irai_tel")
            Me.columnirai_keisyo = MyBase.Columns("irai_keisyo")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columntodoke_zip = MyBase.Columns("todoke_zip")
            Me.columntodoke_add1 = MyBase.Columns("todoke_add1")
            Me.columntodoke_add2 = MyBase.Columns("todoke_add2")
            Me.columntodoke_add3 = MyBase.Columns("todoke_add3")
            Me.columntodoke_kaisya = MyBase.Columns("todoke_kaisya")
            Me.columntodoke_keisyo = MyBase.Columns("todoke_keisyo")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columnamount = MyBase.Columns("amount")
            Me.columntanka = MyBase.Columns("tanka")
            Me.columnjuryo = MyBase.Columns("juryo")
            Me.columntani = MyBase.Columns("tani")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnkbn = MyBase.Columns("kbn")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columncompany_tel = MyBase.Columns("company_tel")
            Me.columnCustomer_nyukin = MyBase.Columns("Customer_nyukin")
            Me.columnCustomer_hurikomi = MyBase.Columns("Customer_hurikomi")
            Me.columnNyukin_Status = MyBase.Columns("Nyukin_Status")
            Me.columnkibo_hi = MyBase.Columns("kibo_hi")
            Me.columndenname = MyBase.Columns("denname")
            Me.columnnosiprn = MyBase.Columns("nosiprn")
            Me.columnnosi = MyBase.Columns("nosi")
            Me.columnnoshi_name = MyBase.Columns("noshi_name")
            Me.columnflg = MyBase.Columns("flg")
            Me.columnhaitatsu_kibo_dt = MyBase.Columns("haitatsu_kibo_dt")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columncompany_zip = MyBase.Columns("company_zip")
            Me.columncompany_add1 = MyBase.Columns("company_add1")
            Me.columncompany_add2 = MyBase.Columns("company_add2")
            Me.columncompany_fax = MyBase.Columns("company_fax")
            Me.columndaihyo_name = MyBase.Columns("daihyo_name")
            Me.columnSoryo = MyBase.Columns("Soryo")
            Me.columnnarabi = MyBase.Columns("narabi")
        End Sub

    End Class

    Partial Public Class NohinsyoDataTable

        Public ReadOnly Property Customer_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add1
            End Get
        End Property

        Public ReadOnly Property Customer_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add2
            End Get
        End Property

        Public ReadOnly Property Customer_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add3
            End Get
        End Property

        Public ReadOnly Property Customer_hurikomiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_hurikomi
            End Get
        End Property

        Public ReadOnly Property Customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_id
            End Get
        End Property

        Public ReadOnly Property Customer_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_keisyo
            End Get
        End Property

        Public ReadOnly Property Customer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name
            End Get
        End Property

        Public ReadOnly Property Customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name2
            End Get
        End Property

        Public ReadOnly Property Customer_nyukinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_nyukin
            End Get
        End Property

        Public ReadOnly Property Customer_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_tel
            End Get
        End Property

        Public ReadOnly Property Customer_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_zip
            End Get
        End Property

        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property

        Public ReadOnly Property Nyukin_StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNyukin_Status
            End Get
        End Property

        Public ReadOnly Property SoryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoryo
            End Get
        End Property

        Public ReadOnly Property Syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_name
            End Get
        End Property

        Public ReadOnly Property Syohin_su1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su1
            End Get
        End Property

        Public ReadOnly Property TANKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTANKA
            End Get
        End Property

        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property

        Public ReadOnly Property biko1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko1
            End Get
        End Property

        Public ReadOnly Property biko2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko2
            End Get
        End Property

        Public ReadOnly Property biko3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko3
            End Get
        End Property

        Public ReadOnly Property biko4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko4
            End Get
        End Property

        Public ReadOnly Property company_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add1
            End Get
        End Property

        Public ReadOnly Property company_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add2
            End Get
        End Property

        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property

        Public ReadOnly Property company_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_email
            End Get
        End Property

        Public ReadOnly Property company_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_fax
            End Get
        End Property

        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property

        Public ReadOnly Property company_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_tel
            End Get
        End Property

        Public ReadOnly Property company_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_zip
            End Get
        End Property

        Public ReadOnly Property daihyo_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaihyo_name
            End Get
        End Property

        Public ReadOnly Property den_toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnden_toroku_dt
            End Get
        End Property

        Public ReadOnly Property dennameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndenname
            End Get
        End Property

        Public ReadOnly Property flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflg
            End Get
        End Property

        Public ReadOnly Property haitatsu_kibo_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatsu_kibo_dt
            End Get
        End Property

        Public ReadOnly Property irai_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_lenB
            End Get
        End Property

        Public ReadOnly Property kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkbn
            End Get
        End Property

        Public ReadOnly Property kibo_hiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_hi
            End Get
        End Property

        Public ReadOnly Property narabiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnarabi
            End Get
        End Property

        Public ReadOnly Property noshi_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoshi_name
            End Get
        End Property

        Public ReadOnly Property nosiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosi
            End Get
        End Property

        Public ReadOnly Property nosiprnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosiprn
            End Get
        End Property

        Public ReadOnly Property nyukin_kakutei_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_kakutei_flg
            End Get
        End Property

        Public ReadOnly Property nyukin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_name
            End Get
        End Property

        Public ReadOnly Property pagenumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpagenum
            End Get
        End Property

        Public ReadOnly Property row_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_no
            End Get
        End Property

        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property

        Public ReadOnly Property syohin_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_lenB
            End Get
        End Property

        Public ReadOnly Property taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax
            End Get
        End Property

        Public ReadOnly Property todoke_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add1
            End Get
        End Property

        Public ReadOnly Property todoke_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add2
            End Get
        End Property

        Public ReadOnly Property todoke_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add3
            End Get
        End Property

        Public ReadOnly Property todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_id
            End Get
        End Property

        Public ReadOnly Property todoke_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keisyo
            End Get
        End Property

        Public ReadOnly Property todoke_lenBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_lenB
            End Get
        End Property

        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property

        Public ReadOnly Property union_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnunion_no
            End Get
        End Property

    End Class

    Partial Public Class entryCheckListDataTable

        Public ReadOnly Property SoryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoryo
            End Get
        End Property

        Public ReadOnly Property Syohin_amount1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount1
            End Get
        End Property

        Public ReadOnly Property Syohin_amount2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount2
            End Get
        End Property

        Public ReadOnly Property Syohin_amount3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount3
            End Get
        End Property

        Public ReadOnly Property Syohin_su1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su1
            End Get
        End Property

        Public ReadOnly Property Syohin_su2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su2
            End Get
        End Property

        Public ReadOnly Property Syohin_su3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su3
            End Get
        End Property

        Public ReadOnly Property Syohin_tanka1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka1
            End Get
        End Property

        Public ReadOnly Property Syohin_tanka2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka2
            End Get
        End Property

        Public ReadOnly Property Syohin_tanka3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka3
            End Get
        End Property

        Public ReadOnly Property bikoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko
            End Get
        End Property

        Public ReadOnly Property comment1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncomment1
            End Get
        End Property

        Public ReadOnly Property comment2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncomment2
            End Get
        End Property

        Public ReadOnly Property comment3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncomment3
            End Get
        End Property

        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property

        Public ReadOnly Property dennameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndenname
            End Get
        End Property

        Public ReadOnly Property dentoiawaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndentoiawase
            End Get
        End Property

        Public ReadOnly Property gyosya_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngyosya_name
            End Get
        End Property

        Public ReadOnly Property hasoudtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasoudt
            End Get
        End Property

        Public ReadOnly Property irainusi_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_add1
            End Get
        End Property

        Public ReadOnly Property irainusi_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_add2
            End Get
        End Property

        Public ReadOnly Property irainusi_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_add3
            End Get
        End Property

        Public ReadOnly Property irainusi_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_fax
            End Get
        End Property

        Public ReadOnly Property irainusi_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_kana
            End Get
        End Property

        Public ReadOnly Property irainusi_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_keisyo
            End Get
        End Property

        Public ReadOnly Property irainusi_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_keitai
            End Get
        End Property

        Public ReadOnly Property irainusi_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_name2
            End Get
        End Property

        Public ReadOnly Property irainusi_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_tel
            End Get
        End Property

        Public ReadOnly Property irainusi_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirainusi_zip
            End Get
        End Property

        Public ReadOnly Property kconnect_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkconnect_type
            End Get
        End Property

        Public ReadOnly Property khina_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkhina_id
            End Get
        End Property

        Public ReadOnly Property kibo_hiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_hi
            End Get
        End Property

        Public ReadOnly Property kibo_jikanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_jikan
            End Get
        End Property

        Public ReadOnly Property kibodtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibodt
            End Get
        End Property

        Public ReadOnly Property krenraku_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkrenraku_flg
            End Get
        End Property

        Public ReadOnly Property noshi_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoshi_name
            End Get
        End Property

        Public ReadOnly Property nosiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosi
            End Get
        End Property

        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property

        Public ReadOnly Property seikyusaki_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_kana
            End Get
        End Property

        Public ReadOnly Property seikyusaki_mailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyusaki_mail
            End Get
        End Property

        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property

        Public ReadOnly Property syohin_id1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id1
            End Get
        End Property

        Public ReadOnly Property syohin_id2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id2
            End Get
        End Property

        Public ReadOnly Property syohin_id3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id3
            End Get
        End Property

        Public ReadOnly Property syohin_name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name1
            End Get
        End Property

        Public ReadOnly Property syohin_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name2
            End Get
        End Property

        Public ReadOnly Property syohin_name3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name3
            End Get
        End Property

        Public ReadOnly Property taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax
            End Get
        End Property

        Public ReadOnly Property tekiyo_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntekiyo_cd
            End Get
        End Property

        Public ReadOnly Property tekiyo_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntekiyo_name
            End Get
        End Property

        Public ReadOnly Property todokesaki_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_add1
            End Get
        End Property

        Public ReadOnly Property todokesaki_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_add2
            End Get
        End Property

        Public ReadOnly Property todokesaki_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_add3
            End Get
        End Property

        Public ReadOnly Property todokesaki_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_fax
            End Get
        End Property

        Public ReadOnly Property todokesaki_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_id
            End Get
        End Property

        Public ReadOnly Property todokesaki_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_kana
            End Get
        End Property

        Public ReadOnly Property todokesaki_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_keisyo
            End Get
        End Property

        Public ReadOnly Property todokesaki_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_keitai
            End Get
        End Property

        Public ReadOnly Property todokesaki_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_name
            End Get
        End Property

        Public ReadOnly Property todokesaki_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_name2
            End Get
        End Property

        Public ReadOnly Property todokesaki_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_tel
            End Get
        End Property

        Public ReadOnly Property todokesaki_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodokesaki_zip
            End Get
        End Property

        Public ReadOnly Property totalamountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalamount
            End Get
        End Property

        Public ReadOnly Property ycomment1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnycomment1
            End Get
        End Property

        Public ReadOnly Property ycomment2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnycomment2
            End Get
        End Property

        Public ReadOnly Property ycomment3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnycomment3
            End Get
        End Property

        Public ReadOnly Property yconnect_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyconnect_type
            End Get
        End Property

        Public ReadOnly Property yhina_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyhina_id
            End Get
        End Property

        Public ReadOnly Property yotei_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyotei_dt
            End Get
        End Property

        Public ReadOnly Property yrenraku_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyrenraku_flg
            End Get
        End Property

    End Class

End Class
