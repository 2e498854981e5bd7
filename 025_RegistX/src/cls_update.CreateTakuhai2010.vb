' Schema and data upgrade steps for cls_update. Each private sub builds SQL text in a local string
' and sends every statement on its own through MySqlInsertNonErr. They create the PrintKoguti
' table with its default and index, and register document type 108 both in the template table and
' once per company. They also repoint or add tracking URLs in m_denpyo_url, copy the dentype 0 URL
' and parameter rows to a fixed list of types, and add or widen columns in several tables. Within
' each sub the statements must keep their order, because later ones rely on objects that earlier
' ones create.
Option Explicit On
Imports cmn.modMSSSql
Imports cmn.modLibrary

Partial Public Class cls_update : Implements IDisposable

#Region "プライベート変数"
#End Region

    ''' <summary>
    ''' Creates PrintKoguti in three separate statements: the table, then a default on username,
    ''' then an index. The constraint and index name the table, so both must run after the CREATE
    ''' TABLE.
    ''' </summary>
    Private Sub CreatePrintKoguti()
        Dim sql As String = ""

        ' The text starts with a line break. That only adds whitespace to the batch.
        sql = vbCrLf
        sql += "CREATE TABLE [dbo].[PrintKoguti] (" & vbCrLf
        ' Year, month and day style fields here and in ls_yy/ls_mm/ls_dd are nvarchar of length 4,
        ' 2 and 2 rather than date types. Any formatting or validation is up to the code that
        ' writes them.
        sql += "	[yoteinen] [nvarchar] (4) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[yoteituki] [nvarchar] (2) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[yoteihi] [nvarchar] (2) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[yoteij] [nvarchar] (2) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[hin2] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[kosu2] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[soryo] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[denban] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[nosi] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[tutis] [nvarchar] (1) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[hin3] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[kosu3] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_keisyo] [nvarchar] (3) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[denno] [nvarchar] (3) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_id] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_name1] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_zip] [nvarchar] (7) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_address1] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_address2] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_yagou] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[irai_tel] [nvarchar] (15) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_id] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_name1] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_zip] [nvarchar] (7) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_address1] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_address2] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_yagou] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[niuke_tel] [nvarchar] (15) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_memo] [nvarchar] (30) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_hinmei] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_suryo] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_juryo] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_yy] [nvarchar] (4) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_mm] [nvarchar] (2) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_dd] [nvarchar] (2) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_lcd] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_rcd] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_kikaku] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[syohin_tanka] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[CheckFlg] [nvarchar] (1) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_daihyo] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_comname] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_zip] [nvarchar] (7) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_add] [nvarchar] (60) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[ls_tel] [nvarchar] (15) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql += "	[username] [nvarchar] (255) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        ' auto_no is the only NOT NULL column. It is filled by IDENTITY starting at 1 and stepping
        ' by 1, so inserts must not supply it.
        sql += "	[auto_no] [numeric](18, 0) IDENTITY (1, 1) NOT NULL ," & vbCrLf
        sql += "	[print_maisu] [numeric](18, 0) NULL ," & vbCrLf
        sql += "	[print_kogutimaisu] [numeric](18, 0) NULL ," & vbCrLf
        sql += "	[sort_no] [numeric](18, 0) NULL ," & vbCrLf
        sql += "	[niuke_keisyo] [nvarchar] (3) COLLATE Japanese_CI_AS NULL " & vbCrLf
        sql += ") ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sql)

        sql = ""
        ' Adds the default as a named constraint, so an insert that omits username stores the
        ' login name returned by suser_sname().
        sql += "ALTER TABLE [dbo].[PrintKoguti] ADD " & vbCrLf
        sql += "	CONSTRAINT [DF_PrintKoguti_username] DEFAULT (suser_sname()) FOR [username]" & vbCrLf

        Call MySqlInsertNonErr(sql)
        sql = ""
        ' A non-unique index on (username, denno) lets queries that filter on username, or on
        ' username and denno together, seek instead of scanning.
        sql += " CREATE  INDEX [IX_PrintKoguti] ON [dbo].[PrintKoguti]([username], [denno]) ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sql)


    End Sub

    ''' <summary>
    ''' Registers document type 108 in two places. First it adds one row to INI_DenType, then one
    ''' row per company in DenType.
    ''' </summary>
    Private Sub AddDenpyosollatecKO()
        Dim sql As String = ""
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is passed as the string '108', while sort_no is the number 108. The flags
        ' denflg, gyosya_cd and koguti_flg are all '1', and dentype_koguti is left null.
        sql += "  VALUES( '108',   " & vbCrLf
        sql += "           'クロネコ 子伝票',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           108,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '1', '1', null, '108 クロネコ 子伝票' ) ;"
        Call MySqlInsertNonErr(sql)

        sql = ""
        ' INSERT ... SELECT over M_COMPANY writes one DenType row per COMPANY_CD with the same
        ' fixed values. With three companies, three rows are added. If M_COMPANY is empty, nothing
        ' is added.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '108',   " & vbCrLf
        sql += "           'クロネコ 子伝票',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           108,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '1', '1', null, '108 クロネコ 子伝票' FROM M_COMPANY ;"

        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Rewrites weburl only where it equals one of the three listed old addresses. Rows with any
    ''' other URL, and rows for other types, are not touched.
    ''' </summary>
    Private Sub updatenittuurl()

        Dim sql As String = ""

        sql = "Update m_denpyo_url"
        sql += " set weburl = 'https://info.jpexpress.jp/confirm/confirmIndex.html' "
        sql += " where weburl in ( 'http://www19.nittsu.co.jp/confirm/list.php' , "
        sql += " 'http://tracking.post.japanpost.jp/service/jsp/refi/DP311-00100.jsp' , "
        sql += "'http://www20.nittsu.co.jp/cgi/PCWB1101.pway' )"

        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Sets weburl for dentypes 4, 61, 77 and 103 on rows that already exist. It then inserts one
    ''' POST row for each of the same four types with that same address.
    ''' </summary>
    Private Sub updatesagawaurl()

        Dim sql As String = ""

        ' sql starts empty, so += here gives the same text as plain assignment.
        sql += "update m_denpyo_url"
        sql += " set weburl = 'http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp' "
        sql += " WHere dentype IN ( 4, 61, 77, 103)"

        Call MySqlInsertNonErr(sql)
        ' Each INSERT is sent on its own, so each of the four rows succeeds or fails independently
        ' of the others.
        sql = "Insert Into m_denpyo_url (dentype, weburl, reqtype)"
        sql += " Values (4, 'http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp', 'POST')"
        Call MySqlInsertNonErr(sql)
        sql = "Insert Into m_denpyo_url (dentype, weburl, reqtype)"
        sql += " Values (61, 'http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp', 'POST')"
        Call MySqlInsertNonErr(sql)
        sql = "Insert Into m_denpyo_url (dentype, weburl, reqtype)"
        sql += " Values (77, 'http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp', 'POST')"
        Call MySqlInsertNonErr(sql)
        sql = "Insert Into m_denpyo_url (dentype, weburl, reqtype)"
        sql += " Values (103, 'http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp', 'POST')"
        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Treats dentype 0 as a template. Its m_denpyo_url rows and its web_url_parm rows are copied
    ''' under each type in the list.
    ''' </summary>
    Private Sub updatesollatecurl()

        Dim sql As String = ""

        ' The codes are kept as strings but are pasted into the SQL unquoted, so each must be a
        ' plain number to form a valid numeric literal.
        Dim denType() As String = {"1", "2", "3", "39", "40", "55", "60", "67", "68", "72", "73", "74", "82", "91", "100", "802"}

        For Each d As String In denType

            sql = ""
            sql = "Insert Into m_denpyo_url (dentype, weburl, reqtype)"
            ' For d = "39" the text becomes "select 39, weburl, reqtype From m_denpyo_url Where
            ' dentype = 0". This copies every template row with its dentype replaced by 39. If
            ' dentype 0 has no rows, nothing is copied.
            sql += " select " & d & ", weburl, reqtype From m_denpyo_url Where dentype = 0"
            Call MySqlInsertNonErr(sql)

        Next

        ' A second pass over the same list copies the parameter rows. All URL rows are therefore
        ' copied before any parameter rows.
        For Each d As String In denType
            sql = ""
            sql = "Insert Into web_url_parm (dentype ,parmno ,parmname)"
            ' There is no space before Select here. The closing parenthesis of the column list
            ' still separates the two parts of the statement.
            sql += "Select " & d & " ,parmno ,parmname FROM web_url_parm Where dentype = 0"
            Call MySqlInsertNonErr(sql)
        Next

    End Sub

    ''' <summary>
    ''' A series of column, constraint and data changes to several tables, run one statement at a
    ''' time in the order shown.
    ''' </summary>
    Private Sub CreateTakuhai2010()

        Dim sql As String = ""

        ' The column is added as char(1), and the ALTER at the next step then changes it to
        ' nvarchar(2) NULL. Because that second statement runs afterwards, the column ends up as
        ' nvarchar(2).
        sql = "  ALTER TABLE dbo.t_seikyu ADD seikyu_type char(1) NULL"
        Call MySqlInsertNonErr(sql)
        ' sysuser is added as NOT NULL with a default of system_user. The default fills existing
        ' rows and lets the column be NOT NULL from the start.
        sql = " ALTER TABLE dbo.w_tyumon ADD sysuser nvarchar(255) NOT NULL CONSTRAINT DF_w_tyumon_sysuser DEFAULT system_user"
        Call MySqlInsertNonErr(sql)

        sql = "alter table dbo.t_seikyu alter column seikyu_type nvarchar(2) NULL"
        Call MySqlInsertNonErr(sql)

        ' The clustered primary key covers company_cd, irai_cd, row_no and sysuser. Including
        ' sysuser lets rows with the same company, irai_cd and row_no exist once per login. Key
        ' columns must be NOT NULL, which is why sysuser is added before this statement.
        sql = "ALTER TABLE dbo.w_tyumon ADD CONSTRAINT"
        sql += " PK_w_tyumon PRIMARY KEY CLUSTERED "
        sql += " 	("
        sql += " company_cd,"
        sql += " irai_cd,"
        sql += " row_no,"
        sql += " sysuser "
        sql += " ) ON [PRIMARY]"

        Call MySqlInsertNonErr(sql)
        ' temp_seikyu gains a nullable numeric(9, 0) amount with no default.
        sql = "ALTER TABLE dbo.temp_seikyu ADD seikyu_amount numeric(9, 0) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.w_tyumon ADD CONSTRAINT DF_w_tyumon_sysuser DEFAULT system_user FOR sysuser"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.Buy ADD tyui_flg nchar(1) NULL"
        Call MySqlInsertNonErr(sql)

        ' A default applies only to rows inserted later. The next UPDATE sets '0' on rows already
        ' null so that old and new rows match.
        sql = " ALTER TABLE dbo.Buy ADD CONSTRAINT DF_Buy_tyui_flg DEFAULT 0 FOR tyui_flg"
        Call MySqlInsertNonErr(sql)

        sql = " UPdate buy set tyui_flg = '0' where tyui_flg is null"
        Call MySqlInsertNonErr(sql)

        '----20080422

        sql = " ALTER TABLE dbo.IRAI_NIN alter column ADD1 nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        ' These ALTER COLUMN statements set the length and allow NULL for address, company, name,
        ' phone and fax fields on IRAI_NIN and NIUKE_NIN. Each is sent separately, so the outcome
        ' of one does not change the text of the next.
        sql = " ALTER TABLE dbo.IRAI_NIN alter column ADD2 nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.IRAI_NIN alter column KAISYA nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.IRAI_NIN alter column IRAI_NAME nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.IRAI_NIN alter column TEL nvarchar(15) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.IRAI_NIN alter column FAX nvarchar(15) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column NIUKE_NAME nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column KAISYA nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column TEL nvarchar(15) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column FAX nvarchar(15) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column ADD1 nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column ADD2 nvarchar(50) NULL"
        Call MySqlInsertNonErr(sql)

        ' The MEMO1 and MEMO2 columns are set to nvarchar(200) NULL.
        sql = " ALTER TABLE dbo.IRAI_NIN alter column MEMO1 nvarchar(200) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column MEMO1 nvarchar(200) NULL"
        Call MySqlInsertNonErr(sql)

        sql = " ALTER TABLE dbo.NIUKE_NIN alter column MEMO2 nvarchar(200) NULL"
        Call MySqlInsertNonErr(sql)

        ' googleid and eventid are nvarchar(MAX), so their length is not limited in the schema.
        sql = "ALTER TABLE dbo.t_task ADD googleid nvarchar(MAX) NULL"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.t_task ADD eventid nvarchar(MAX) NULL"
        Call MySqlInsertNonErr(sql)

        ' buy_detail gains a datetime column and a 30-character text column, both nullable and
        ' with no default, so existing rows read as null.
        sql = "ALTER TABLE dbo.buy_detail ADD yotei_dt datetime NULL"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.buy_detail ADD yotei_color nvarchar(30) NULL"
        Call MySqlInsertNonErr(sql)

    End Sub


End Class
