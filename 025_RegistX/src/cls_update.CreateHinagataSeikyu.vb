' Schema upgrade steps for the SQL Server database. Each private method builds DDL text by string
' concatenation and passes each statement to MySqlInsertNonErr in a separate call. The methods
' share no state beyond their own local sql buffer, and nothing here fixes the order in which they
' are called. Within a method the order does matter: tables are created before their index, and a
' column is added before a default is bound to it. Several methods pair a CREATE TABLE or
' multi-column ADD with single-column statements, so the same routine can run against a table that
' already has some of the columns.
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Adds reply-flag, comment and shipping-comment columns to Buy_detail, then sets a default on
    ''' the flag.
    ''' </summary>
    Private Sub AddBuyDetail()

        Dim sql As String = ""
        ' SQL Server runs a multi-column ADD as one statement, so if any of these four columns
        ' already exists, none of them are added. The ALTER COLUMN statements below still bring
        ' kcomment1 to 3 to nvarchar(max) where those columns exist with another type.
        sql = "ALTER TABLE dbo.Buy_detail ADD" & vbCrLf
        sql = sql & vbTab & "krenraku_flg nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "kcomment1 nvarchar(max) NULL," & vbCrLf
        sql = sql & vbTab & "kcomment2 nvarchar(max) NULL," & vbCrLf
        sql = sql & vbTab & "kcomment3 nvarchar(max) NULL"
        Call MySqlInsertNonErr(sql)
        sql = "ALTER TABLE dbo.Buy_detail alter COLUMN kcomment1 nvarchar(max) NULL" & vbCrLf
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.Buy_detail alter COLUMN kcomment2 nvarchar(max) NULL" & vbCrLf
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.Buy_detail alter COLUMN kcomment3 nvarchar(max) NULL"
        Call MySqlInsertNonErr(sql)

        ' Each rakuten_hasoucoment column is added in its own statement, so one that already
        ' exists does not block the other two.
        sql = "ALTER TABLE dbo.Buy_detail ADD " & " rakuten_hasoucoment1 nvarchar(max) NULL"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.Buy_detail ADD " & " rakuten_hasoucoment2 nvarchar(max) NULL"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.Buy_detail ADD " & " rakuten_hasoucoment3 nvarchar(max) NULL"
        Call MySqlInsertNonErr(sql)

        sql = ""
        ' This must follow the ADD of krenraku_flg. Default 0 is stored as '0' in the nchar(1)
        ' column and only fills rows inserted without a value; existing rows keep NULL.
        sql = "ALTER TABLE dbo.Buy_detail ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "DF_Buy_detail_krenraku_flg DEFAULT 0 FOR krenraku_flg"
        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Creates the m_mail settings table, or adds the POP columns to an m_mail that lacks them.
    ''' </summary>
    Private Sub Createmail()

        ''--------------mail-----20200923------
        Dim sql As String = ""
        ' On a new database this CREATE already has popflg, popserver and popport, so the server
        ' rejects the three ALTERs below as duplicates. Where m_mail exists without them, the
        ' CREATE fails instead and the ALTERs add the columns.
        sql = "CREATE TABLE [dbo].[m_mail](" & vbCrLf
        sql = sql & vbTab & "[smtpserver] [nvarchar](300) NULL," & vbCrLf
        sql = sql & vbTab & "[smtpuser] [nvarchar](300) NULL," & vbCrLf
        sql = sql & vbTab & "[smtppass] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[smtpport] [nvarchar](50) NULL," & vbCrLf
        ' numeric(3,0) caps the clustered key at 999.
        sql = sql & vbTab & "[id] [numeric](3, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[fromadd] [nvarchar](300) NULL," & vbCrLf
        sql = sql & vbTab & "[popflg] [nvarchar](1) NULL," & vbCrLf
        sql = sql & vbTab & "[popserver] [nvarchar](300) NULL," & vbCrLf
        sql = sql & vbTab & "[popport] [nvarchar](50) NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_m_mail] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[id] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.m_mail add popserver [nvarchar](300) NULL"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.m_mail add [popport] [nvarchar](50) NULL"
        Call MySqlInsertNonErr(sql)

        sql = "ALTER TABLE dbo.m_mail add [popflg] [nvarchar](1) NULL"
        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Creates t_mail_hinagata, which holds mail subject and body rows grouped by kbn.
    ''' </summary>
    Private Sub createhinagata()

        Dim sql As String = ""
        sql = "CREATE TABLE [dbo].[t_mail_hinagata](" & vbCrLf
        sql = sql & vbTab & "[kbn] [nvarchar](3) NOT NULL," & vbCrLf
        ' The identity is table-wide and does not restart per kbn. Rows inserted under kbn A and
        ' then B get ids 1 and 2, not 1 and 1, although the key is (kbn, id).
        sql = sql & vbTab & "[id] [numeric](18, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[nyukin_cd] [nchar](3) NULL," & vbCrLf
        sql = sql & vbTab & "[kenmei] [nvarchar](255) NULL," & vbCrLf
        ' 4000 is the largest fixed nvarchar length. A longer body is rejected on insert rather
        ' than stored.
        sql = sql & vbTab & "[honbun] [nvarchar](4000) NULL," & vbCrLf
        sql = sql & vbTab & "[hinagata_name] [nvarchar](50) NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_t_mail_hinagata] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[kbn] ASC," & vbCrLf
        sql = sql & vbTab & "[id] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Creates m_hinagata with a three-part clustered key and a separate uniqueness rule on
    ''' replace_char.
    ''' </summary>
    Private Sub createmhinagata()

        Dim sql As String = ""
        sql = "CREATE TABLE [dbo].[m_hinagata](" & vbCrLf
        sql = sql & vbTab & "[kbn] [nvarchar](3) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[bunrui_name] [nvarchar](50) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[button_name] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[column_name] [nvarchar](50) NULL," & vbCrLf
        ' ID is an identity column in the key's third position, so rows sort by kbn, then
        ' bunrui_name, then insertion order.
        sql = sql & vbTab & "[ID] [numeric](18, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[replace_char] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[test_replace] [nvarchar](50) NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_m_hinagata] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[kbn] ASC," & vbCrLf
        sql = sql & vbTab & "[bunrui_name] ASC," & vbCrLf
        sql = sql & vbTab & "[ID] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        Call MySqlInsertNonErr(sql)

        sql = ""
        ' This index is unique on replace_char alone, so a repeated value fails even under a
        ' different kbn or bunrui_name. SQL Server treats NULLs as equal here, so at most one row
        ' may leave replace_char NULL. It must run after the CREATE above.
        sql = "CREATE UNIQUE NONCLUSTERED INDEX [IX_m_hinagata] ON [dbo].[m_hinagata] " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[replace_char] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Creates the header table for entered bills, one row per bill.
    ''' </summary>
    Private Sub createseikyuh()

        Dim sql As String = ""
        ' The key is (company_cd, seikyu_id, seikyu_reg_dt). The same seikyu_id, up to 9,999,999,
        ' may therefore appear again for a company with a different registration time.
        sql = "CREATE TABLE [dbo].[t_seikyu_tegaki_h](" & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_cd] [numeric](7, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_no] [nvarchar](20) NULL," & vbCrLf
        sql = sql & vbTab & "[title] [nvarchar](30) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_dt] [nvarchar](20) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_dt_t] [nvarchar](20) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki1] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki2] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki3] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki4] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki5] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki6] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki7] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki8] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki9] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyusaki10] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company1] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company2] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company3] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company4] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company5] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company6] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company7] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company8] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company9] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[company10] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_comment] [nvarchar](100) NULL," & vbCrLf
        ' The amounts are whole numbers up to 999,999,999. Each has a _t nvarchar(20) column that
        ' holds text alongside the number.
        sql = sql & vbTab & "[seikyu_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_amount_t] [nvarchar](20) NULL," & vbCrLf
        sql = sql & vbTab & "[nebiki_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[nebiki_amount_t] [nvarchar](20) NULL," & vbCrLf
        sql = sql & vbTab & "[gokei_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[gokei_amount_t] [nvarchar](20) NULL," & vbCrLf
        sql = sql & vbTab & "[biko1] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko2] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko3] [nvarchar](100) NULL," & vbCrLf
        ' getdate() defaults fill toroku_dt and koshin_dt only on insert. A default constraint
        ' does not refresh koshin_dt on update.
        sql = sql & vbTab & "[toroku_dt] [datetime] NULL CONSTRAINT [DF_t_seikyu_tegaki_h_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        sql = sql & vbTab & "[koshin_dt] [datetime] NULL CONSTRAINT [DF_t_seikyu_tegaki_h_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        sql = sql & " CONSTRAINT [PK_t_seikyu_tegaki_h] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_id] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        Call MySqlInsertNonErr(sql)

    End Sub

    ''' <summary>
    ''' Creates the detail table for the bill lines of t_seikyu_tegaki_h.
    ''' </summary>
    Private Sub createseikyud()

        Dim sql As String = ""
        ' The detail key repeats the header's three key columns and adds row_no. No foreign key is
        ' declared, so the database does not check that a matching header exists.
        sql = "CREATE TABLE [dbo].[t_seikyu_tegaki_d](" & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        ' numeric(2,0) allows row_no values up to 99, which caps a bill at 99 positive row
        ' numbers. sort_no has the same range and is nullable, so display order can differ from
        ' row_no.
        sql = sql & vbTab & "[row_no] [numeric](2, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[sort_no] [numeric](2, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[hiduke] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[syohin_name] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[irai_name] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[todoke_name] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[suryo] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[tanka] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[tax] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[soryo] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[toroku_dt] [datetime] NULL CONSTRAINT [DF_t_seikyu_tegaki_d_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        sql = sql & vbTab & "[koshin_dt] [datetime] NULL CONSTRAINT [DF_t_seikyu_tegaki_d_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        sql = sql & " CONSTRAINT [PK_t_seikyu_tegaki_d] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_id] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] ASC," & vbCrLf
        sql = sql & vbTab & "[row_no] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        Call MySqlInsertNonErr(sql)

    End Sub

End Class
