' Runs a one-time upgrade when the form loads, then closes the form. First it sends a fixed series
' of schema changes, a trigger replacement and slip-type rows to the database. Then it rebuilds
' native images for a fixed list of executables. Form1_Load calls ExcecSQL, which ends by calling
' adddenpyo; only after both return does it call NgenExe. Every SQL statement is built in a local
' string and passed alone to cmn.modMSSSql.MySqlInsertNonErr, so the order of the calls is the
' only thing that controls dependencies. NgenExe starts ngen.exe one process at a time: uninstall
' for 32-bit and then 64-bit, followed by install in the same order.
Imports System.Text

''' <summary>
''' A form whose only work is in Load. It applies database changes, rebuilds native images for the
''' suite's programs and then closes itself, while its label shows a wait message.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' All work runs on the UI thread inside Load, so the window does not respond until both steps
    ''' return.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The database update runs before native image generation. Nothing here catches its
        ' errors, so an exception from it skips NgenExe and Close.
        ExcecSQL()


        ' NgenExe takes nothing from the database step; the two steps share only their order. Each
        ' Process.Start and WaitForExit inside it has its own Try, so a single failing file does
        ' not stop the run. Control normally returns here once all four passes have visited every
        ' name.
        NgenExe()
        ' Close is reached once both steps have returned, regardless of how the individual
        ' commands turned out.
        Me.Close()

    End Sub


    ''' <summary>
    ''' Drops any existing native images of the listed programs and then builds new ones, for the
    ''' 32-bit and then the 64-bit runtime. All uninstall runs finish before any install run starts.
    ''' </summary>
    Private Sub NgenExe()


        Dim sb As New StringBuilder(1024)


        ' ps holds each started ngen only long enough to wait on it. If Process.Start returns
        ' Nothing, the error from WaitForExit falls into the same Catch as a failed start.
        Dim ps As System.Diagnostics.Process


        ' Ngenの登録を解除する
        Dim strfile() As String
        ' strFile1 is the loop variable for all four passes over strfile. Each pass builds a fresh
        ' ProcessStartInfo from it, so the only state the passes share is the array. The array is
        ' never changed after it is filled.
        Dim strFile1 As String

        ' Only these files are processed, and each is looked for in this tool's own folder. A name
        ' missing from disk raises nothing here; ngen fails in its hidden window and the loop
        ' moves on.
        strfile = {"brige.exe", _
                   "CombiRecreate.exe", _
                    "Convert.exe", _
                    "CTIClient.exe", _
                    "CTIServer.exe", _
                    "DentypeChange.exe", _
                    "ExecSql.exe", _
                    "Handy.exe", _
                    "KanrisyaCopy.exe", _
                    "mitumori.exe", _
                    "nayose.exe", _
                    "NotifyVb.exe", _
                    "PdfMarge.exe", _
                    "premium2010.exe", _
                    "Register.exe", _
                    "RegistX.exe", _
                    "Repaire.exe", _
                    "TestSample.exe", _
                    "YoteiKanryo.exe"
                    }


        ' The path is quoted so a folder with spaces stays one argument, e.g. "C:\Program
        ' Files\App\Handy.exe". Each run is awaited before the next starts, so the total time is
        ' the sum of all runs, and the exit code is not read.
        For Each strFile1 In strfile

            ' 以前の登録情報を解除するコマンド(32bit)
            Dim p1 As New System.Diagnostics.ProcessStartInfo( _
                "C:\Windows\Microsoft.NET\Framework\v4.0.30319\ngen.exe", _
                "uninstall """ & My.Application.Info.DirectoryPath & "\" & strFile1 & """")

            '起動するウィンドウを非表示にする
            p1.WindowStyle = ProcessWindowStyle.Hidden

            'アセンブリがロックされているかもしれないので、実行してみる
            Try
                'NGENの実行(32bit)
                ps = System.Diagnostics.Process.Start(p1)
                '終了するまで待機する
                ps.WaitForExit()

            Catch ex As Exception

            End Try
        Next

        ' On 32-bit Windows the Framework64 folder is absent, so each Start throws and is caught
        ' per file. The outer Try catches only what escapes the loop itself.
        Try
            ' This pass repeats the 32-bit uninstall pass name for name, with the Framework64 ngen
            ' path as the only difference. It starts only after every 32-bit uninstall has been
            ' awaited. For n names the uninstall phase runs 2n processes in sequence; with the 19
            ' names listed that is 38 runs before any install begins.
            For Each strFile1 In strfile

                ' 以前の登録情報を解除するコマンド(64bit)
                Dim p1 As New System.Diagnostics.ProcessStartInfo( _
                    "C:\Windows\Microsoft.NET\Framework64\v4.0.30319\ngen.exe", _
                    "uninstall """ & My.Application.Info.DirectoryPath & "\" & strFile1 & """")

                '起動するウィンドウを非表示にする
                p1.WindowStyle = ProcessWindowStyle.Hidden

                'アセンブリがロックされているかもしれないので、実行してみる
                Try
                    'NGENの実行(64bit)
                    ps = System.Diagnostics.Process.Start(p1)
                    '終了するまで待機する
                    ps.WaitForExit()

                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

        ' Install runs only after both uninstall passes. Here ngen receives "install" before the
        ' quoted path, as the uninstall passes pass "uninstall" first.
        For Each strFile1 In strfile


            ' NGENのコマンドライン(32bit)
            Dim p As New System.Diagnostics.ProcessStartInfo( _
                "C:\Windows\Microsoft.NET\Framework\v4.0.30319\ngen.exe", _
                "install """ & My.Application.Info.DirectoryPath & "\" & strFile1 & """")

            '起動するウィンドウを非表示にする
            p.WindowStyle = ProcessWindowStyle.Hidden

            'アセンブリがロックされているかもしれないので、実行してみる
            Try
                'NGENの実行
                ps = System.Diagnostics.Process.Start(p)
                '終了するまで待機する
                ps.WaitForExit()

            Catch ex As Exception

            End Try
        Next
        ' As with the 64-bit uninstall pass, a missing Framework64 ngen is caught per file and the
        ' remaining names are still tried.
        Try
            ' This is the last pass: a 64-bit install for each name, in array order. With 19 names
            ' the method starts up to 76 ngen processes one after another. Each is waited on with
            ' WaitForExit and no timeout, so a run that never exits keeps Form1_Load from
            ' returning and the form from closing.
            For Each strFile1 In strfile


                ' NGENのコマンドライン(64bit)
                Dim p1 As New System.Diagnostics.ProcessStartInfo( _
                    "C:\Windows\Microsoft.NET\Framework64\v4.0.30319\ngen.exe", _
                    "install """ & My.Application.Info.DirectoryPath & "\" & strFile1 & """")

                '起動するウィンドウを非表示にする
                p1.WindowStyle = ProcessWindowStyle.Hidden

                'アセンブリがロックされているかもしれないので、実行してみる
                Try
                    'NGENの実行(64bit)
                    ps = System.Diagnostics.Process.Start(p1)
                    '終了するまで待機する
                    ps.WaitForExit()

                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Order matters where a later statement depends on an earlier one. A table comes before its
    ''' foreign key and added column, and a column before its default and back-fill. Slip types are
    ''' added last through adddenpyo.
    ''' </summary>
    Private Sub ExcecSQL()

        ' One variable carries every statement in this method. Each block must open with a plain
        ' assignment (sql = ...), because the following lines append with sql = sql & .... A block
        ' that opened with an append would send the previous statement's text again, in front of
        ' the new one.
        Dim sql As String = ""

        ' Every statement in this method is sent alone through MySqlInsertNonErr. None checks
        ' whether its column, table or row already exists, so on a database updated before they
        ' hit existing objects. Whether such a failure stops the later steps depends on
        ' MySqlInsertNonErr.
        sql = "ALTER TABLE dbo.m_syohin ADD coolsoryo nchar(1) NULL"
        ' coolsoryo is nchar(1) and holds exactly one character. NULL is allowed, so the server
        ' can add the column to a table that already has rows. Each existing row gets NULL, and no
        ' default is defined for it.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' nvarchar(600) holds up to 600 characters at two bytes each, so a full value takes 1,200
        ' bytes. Existing m_company rows read NULL in this column until some other statement
        ' writes to it.
        sql = "ALTER TABLE dbo.m_company ADD eccube_footer nvarchar(600) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' numeric(18, 0) is a whole number of up to 18 digits, so the largest value is
        ' 999,999,999,999,999,999. A fractional input such as 2.6 is rounded to 3 when it is
        ' stored.
        sql = "ALTER TABLE dbo.t_import_tyumon ADD read_start_row numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' licenceupd is a datetime that starts as NULL on every existing m_unit_ver2 row; no
        ' statement in this file writes a value to it.
        sql = "ALTER TABLE dbo.m_unit_ver2 ADD licenceupd datetime NULL"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' The primary key allows one price per company, product and customer. customer_id
        ' numeric(7,0) goes up to 9,999,999. tanka numeric(9,3) has six integer digits, so the
        ' largest value is 999,999.999.
        sql = "CREATE TABLE [dbo].[m_cust_tanka](" & vbCrLf
        ' company_cd is nvarchar(10), the same width used for company_cd in t_jutyu_nyukin below
        ' and for @com in the trigger. A code of up to ten characters therefore passes between
        ' them without being shortened.
        sql = sql & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        ' syohin_cd allows up to 13 characters. It is the middle column of the clustered key, so
        ' the rows for one company are ordered by product code and then by customer.
        sql = sql & "	[syohin_cd] [nvarchar](13) NOT NULL," & vbCrLf
        ' customer_id is the last key column and, together with company_cd, the foreign key to
        ' customer. Because it is numeric(7, 0), an eight-digit id such as 12345678 does not fit
        ' here.
        sql = sql & "	[customer_id] [numeric](7, 0) NOT NULL," & vbCrLf
        ' tanka is the only value column and may be NULL. With scale 3, 1234.5 is stored as
        ' 1234.500 and 10.0005 is rounded to 10.001.
        sql = sql & "	[tanka] [numeric](9, 3) NULL," & vbCrLf
        ' toroku_dt and koshin_dt have no default in this definition, so they stay NULL unless the
        ' inserting statement sets them. The slip-type inserts in this file do set the same-named
        ' columns of their own tables, with GETDATE().
        sql = sql & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sql = sql & "	[koshin_dt] [datetime] NULL," & vbCrLf
        ' CLUSTERED makes this key the physical order of the table, so the three key columns also
        ' decide how rows are stored and scanned. A second row with the same company, product and
        ' customer is rejected with a key violation.
        sql = sql & " CONSTRAINT [PK_m_cust_tanka] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & "	[company_cd] ASC," & vbCrLf
        sql = sql & "	[syohin_cd] ASC," & vbCrLf
        sql = sql & "	[customer_id] ASC" & vbCrLf
        ' The first ON [PRIMARY] closes the key definition and places its index on the PRIMARY
        ' filegroup. The second closes the table definition and places the table itself there.
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf

        ' If m_cust_tanka already exists, this CREATE fails and leaves the existing table as it
        ' is. The foreign key and the cust_syohin_name column added later in this method then
        ' apply to that existing table.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' This needs m_cust_tanka from the statement above and a primary or unique key on customer
        ' over exactly these two columns. WITH CHECK validates rows already present, and a freshly
        ' created table has none. Deleting a customer deletes its price rows, and changing its key
        ' values carries over to them.
        sql = "ALTER TABLE [dbo].m_cust_tanka  WITH CHECK ADD  CONSTRAINT [FK_customer_m_cust_tanka] FOREIGN KEY(customer_id, [company_cd] )" & vbCrLf
        ' Columns pair by position: customer_id goes with Customer_id, and company_cd with
        ' company_cd. The referencing list puts the id first, which is the reverse of the order in
        ' m_cust_tanka's own key; the constraint depends only on this positional pairing.
        sql = sql & "REFERENCES [dbo].customer ([Customer_id], [company_cd] )" & vbCrLf
        ' Suppose customer id 120 of company 'C01' is changed to 121 in customer. Every
        ' m_cust_tanka row for ('C01', 120) is then rewritten to 121 within the same statement.
        ' Because customer_id is part of this table's primary key, the cascade moves those rows to
        ' new keys. If a price row for the same product already exists under ('C01', 121), the
        ' update on customer fails.
        sql = sql & "ON UPDATE CASCADE" & vbCrLf
        sql = sql & "ON DELETE CASCADE"

        ' Besides a missing table or a missing key on customer, this ALTER also fails when the
        ' name FK_customer_m_cust_tanka is already taken. That happens on any database where this
        ' foreign key was added before.
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Each slip type is written twice: once to INI_DenType, which has no company column, and
        ' once to DenType for every company. The values are positional and must follow the column
        ' list exactly.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        ' The column list names 17 columns, and the VALUES list below supplies 17 values in the
        ' same order. Adding or removing a column without its value, or the reverse, makes the
        ' server reject the statement. Swapping two values of compatible types is not caught and
        ' stores them in the wrong columns.
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is given as text ('235') while sort_no receives the number 235; each slip type
        ' below follows the same pairing.
        sql = sql & "  VALUES( '235',   " & vbCrLf
        ' Slip names are plain quoted literals joined into the text. A name containing a single
        ' quote would end the literal early, so such a quote must be written doubled, as in
        ' 'A''B'.
        sql = sql & "           'ヤマトコレクト5代金表示有',   " & vbCrLf
        ' hyoji_flg is given as the text '0', while the two margins that follow are the number 0.
        ' The server converts each value to its column's own type, so a column type that cannot
        ' accept these forms would break every insert of this shape at once.
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        ' default_printer, prtname and prnport all receive the empty string, not NULL. A query
        ' testing IS NULL does not find these rows; a test for = '' does.
        sql = sql & "           '',   " & vbCrLf
        ' toroku_dt and koshin_dt both take GETDATE(), which reads the database server's clock at
        ' execution, not the clock of the machine running this form.
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        ' papersizeno is the number 0 for every slip type inserted in this file.
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' sort_no repeats the slip code as a number: '235' in dentype and 235 here. For every type
        ' added in this file the two match, so ordering by sort_no lists these types by code.
        sql = sql & "           235,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The last five values are denflg '1', gyosya_cd '1', koguti_flg '0', dentype_koguti NULL
        ' and help_keyword. In adddenpyo, gyosya_cd and koguti_flg change for some types, while
        ' denflg stays '1' and dentype_koguti stays NULL throughout.
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' ) ;"


        ' After this call only the template row for '235' exists; the per-company rows come from
        ' the next statement. '235' is not among the codes in the trigger's IN lists further down,
        ' so changes to or from it leave Print_status as it is.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        ' The leading spaces inside these literals, here and in every other block, are layout
        ' only, because SQL ignores whitespace between tokens. Each vbCrLf breaks the text into
        ' lines that are easier to read when the statement is traced on the server.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The SELECT over M_COMPANY yields one DenType row for each company present now. With no
        ' companies nothing is inserted, and companies created later get no row from this.
        sql = sql & "  SELECT '235',   " & vbCrLf
        ' Every constant from the INI_DenType insert is repeated in this SELECT. If a value is
        ' changed in one statement of the pair but not the other, the template row and the company
        ' rows disagree for this type.
        sql = sql & "           'ヤマトコレクト5代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           235,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' company_cd is the one column that INI_DenType does not have. Its value must stay in this
        ' slot, between prnport and denflg.
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        ' FROM M_COMPANY turns the constant row into one row per company. With companies 'A' and
        ' 'B' present, this inserts two rows that differ only in company_cd. Run again, it inserts
        ' two more unless a key on DenType rejects them.
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' FROM M_COMPANY ;"

        ' The DenType insert is a single statement, so either every company gets its row or, if
        ' any row is rejected, none of them does.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The code '236' follows the same two-statement pattern as '235'. Compared with the '235'
        ' pair, only dentype, denname and sort_no change.
        sql = sql & "  VALUES( '236',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           236,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '236',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           236,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' FROM M_COMPANY ;"

        ' After this call both slip types exist in INI_DenType and, for each current company, in
        ' DenType. None of the schema changes that follow touch those two tables.
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' nvarchar(3) holds up to three characters, the length of the longest slip type codes
        ' inserted in this file.
        sql = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        sql = sql & "	syodefdentype nvarchar(3) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' kbn is nvarchar(3). The back-fill value 'TAI' further down is exactly three characters
        ' long, so it fits without truncation.
        sql = "ALTER TABLE dbo.m_tango ADD kbn nvarchar(3) NULL"

        ' The UPDATE of kbn further down depends on this ALTER. If kbn already exists, this ALTER
        ' fails but the UPDATE still finds the column; if m_tango is missing, both statements
        ' fail.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' bgcolorcd takes up to ten characters. No statement in this file writes to it, so every
        ' existing m_hinsyu row reads NULL afterwards.
        sql = "ALTER TABLE dbo.m_hinsyu ADD bgcolorcd nvarchar(10) NULL"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' This back-fills kbn for rows that existed before the column was added. No default is
        ' defined, so later rows stay NULL unless the inserting code sets kbn.
        sql = "UPDATE m_tango SET kbn = 'TAI' Where kbn is null "
        ' Take row A with kbn NULL and row B with kbn 'XYZ': only A becomes 'TAI', and B keeps its
        ' value. The IS NULL test is needed, because kbn = NULL would match no rows at all.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' narabi is a whole number of up to 18 digits, and it is NULL for every existing company.
        sql = "ALTER TABLE dbo.m_company ADD narabi numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' This depends on the CREATE TABLE earlier in this method; before that runs, m_cust_tanka
        ' does not exist.
        sql = "ALTER TABLE dbo.m_cust_tanka ADD cust_syohin_name nvarchar(50) NULL"
        ' cust_syohin_name allows 50 characters. It is added after the foreign key, and adding a
        ' nullable column leaves that constraint unchanged.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' syohin_biko_ex1 is the third m_syohin column added in this method, after coolsoryo and
        ' syodefdentype. Each is added by a separate ALTER, so one of them failing does not undo
        ' the others.
        sql = "ALTER TABLE dbo.m_syohin ADD syohin_biko_ex1 nvarchar(255) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' ALTER TRIGGER succeeds only if trg_printstatub2Update already exists. It replaces the
        ' whole body, so this text must carry every part of the trigger that is meant to remain.
        sql = "ALTER TRIGGER [dbo].[trg_printstatub2Update] " & vbCrLf
        ' The trigger sits on Buy_detail. FOR UPDATE fires once per UPDATE statement, after its
        ' rows are changed, not once per row. A statement that touches 50 lines runs the body
        ' once, with 50 rows in inserted and in deleted.
        sql = sql & "   ON  [dbo].[Buy_detail]" & vbCrLf
        sql = sql & "   FOR UPDATE" & vbCrLf
        ' AS BEGIN ... END encloses the whole trigger body, while the inner begin/end below
        ' belongs to the IF. Both pairs close at the very end of this text and must stay matched.
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        ' NOCOUNT keeps the trigger's own row counts from being returned to the client that ran
        ' the update.
        sql = sql & "	SET NOCOUNT ON;" & vbCrLf
        sql = sql & "	" & vbCrLf
        ' The variable types follow the fetched columns. numeric(8,0) holds denno up to 99,999,999
        ' and numeric(5,0) holds row_no up to 99,999.
        sql = sql & "DECLARE @denno as numeric(8,0)" & vbCrLf
        ' @com is nvarchar(10), the width of company_cd, so a ten-character company code taken
        ' from the cursor is not shortened before the WHERE below uses it.
        sql = sql & "DECLARE @com as nvarchar(10)" & vbCrLf
        sql = sql & "DECLARE @torokudt as datetime" & vbCrLf
        sql = sql & "DECLARE @rowno as numeric(5,0)" & vbCrLf
        sql = sql & "" & vbCrLf
        ' UPDATE(dentype) is true whenever the statement's SET list names dentype, even if no
        ' value changes. The WHERE below therefore still filters for a real change.
        sql = sql & "if update(dentype)" & vbCrLf
        ' If dentype is not in the statement's SET list, this whole block is skipped and no cursor
        ' is declared.
        sql = sql & "begin" & vbCrLf
        sql = sql & "" & vbCrLf
        ' b2 reads from inserted and deleted, the pseudo-tables that hold the new and old versions
        ' of the updated rows; they exist only while the trigger is running.
        sql = sql & "	DECLARE b2 CURSOR FOR" & vbCrLf
        ' The key values come from inserted. Because the join requires the same key in both
        ' pseudo-tables, taking them from deleted would give the same values.
        sql = sql & "	  SELECT inserted.Denno,   " & vbCrLf
        sql = sql & "			 inserted.den_toroku_dt,   " & vbCrLf
        sql = sql & "			 inserted.row_no,   " & vbCrLf
        sql = sql & "			 inserted.company_cd  " & vbCrLf
        ' Rows are paired on all four key columns. A row whose key columns change in the same
        ' statement finds no deleted partner and is skipped.
        sql = sql & "		FROM inserted inner join deleted on" & vbCrLf
        ' All four conditions must hold for a pair. Two lines with the same denno but different
        ' row_no never pair with each other.
        sql = sql & "		inserted.denno = deleted.denno and" & vbCrLf
        sql = sql & "		inserted.den_toroku_dt = deleted.den_toroku_dt and" & vbCrLf
        sql = sql & "	    inserted.row_no = deleted.row_no and" & vbCrLf
        sql = sql & "		inserted.company_cd = deleted.company_cd 		  			" & vbCrLf
        ' If the old or new dentype is NULL, the <> test is not true and the row is skipped.
        sql = sql & "	WHERE inserted.dentype <> deleted.dentype	 and" & vbCrLf
        ' Codes are compared as text and must stay quoted. A code in this list resets print status
        ' when a line moves into that type, and the deleted list below covers a line moving out of
        ' it.
        sql = sql & "	( inserted.dentype in ('143','144','145','146','147','148','149','150','151'," & _
                          "'152','153','154','155','156','157','158','159','160','161','162','163','164'," & _
                          "'165','166','167','168','223','224','225','226','227','228','229','230','231','232'," & _
                          "'176','184','192','81','181','182','219','237','238','239','240','241','242','243','244'," & _
                          "'245','246','247','248','249','250','251','252','253','254','255','256','257','258','259'," & _
                          "'260','261','262','263','264','265','266','267','268','269','270','271','272','273','274'," & _
                          "'275','276','277','278','279','280','281','282','283','284','285','286','287','288','289'," & _
                          "'290','291','292','293','294','295','296','297','298','299','300','301','302','303','304'," & _
                          "'305','306','307','308','309','310','311','312','313','314','315','316','317','318','319'," & _
                          "'320','321','322','323','324','325','326','327','328','329','330','331','332','333','334'," & _
                          "'335','336','337','338','339','340','341','342','343','344','345','346','347','348','349'," & _
                          "'350','351','352','353','354','355','356','357','358','359','360','361','362','363','364'," & _
                          "'365','366','367','368','369','370','371','372','373','374','375','376','377','378','379'," & _
                          "'380','381','382','383','384','385','386','387','388','389','390','391','392','393','394'," & _
                          "'395','396','397','398','399','400','401','402','403','404','405','406','407','408','409'," & _
                          "'410','411','412','413','414','415','416','417','418','419','420','421','422','423','424'," & _
                          "'425','426','427','428','429','430','431','432','433','434','435','436') or" & vbCrLf
        ' This list must match the inserted list above item for item. A code in only one list
        ' resets status in only one direction of change.
        sql = sql & "		deleted.dentype in ('143','144','145','146','147','148','149','150','151'," & _
                          "'152','153','154','155','156','157','158','159','160','161','162','163','164'," & _
                          "'165','166','167','168','223','224','225','226','227','228','229','230','231','232'," & _
                          "'176','184','192','81','181','182','219','237','238','239','240','241','242','243','244'," & _
                          "'245','246','247','248','249','250','251','252','253','254','255','256','257','258','259'," & _
                          "'260','261','262','263','264','265','266','267','268','269','270','271','272','273','274'," & _
                          "'275','276','277','278','279','280','281','282','283','284','285','286','287','288','289'," & _
                          "'290','291','292','293','294','295','296','297','298','299','300','301','302','303','304'," & _
                          "'305','306','307','308','309','310','311','312','313','314','315','316','317','318','319'," & _
                          "'320','321','322','323','324','325','326','327','328','329','330','331','332','333','334'," & _
                          "'335','336','337','338','339','340','341','342','343','344','345','346','347','348','349'," & _
                          "'350','351','352','353','354','355','356','357','358','359','360','361','362','363','364'," & _
                          "'365','366','367','368','369','370','371','372','373','374','375','376','377','378','379'," & _
                          "'380','381','382','383','384','385','386','387','388','389','390','391','392','393','394'," & _
                          "'395','396','397','398','399','400','401','402','403','404','405','406','407','408','409'," & _
                          "'410','411','412','413','414','415','416','417','418','419','420','421','422','423','424'," & _
                          "'425','426','427','428','429','430','431','432','433','434','435','436') )" & vbCrLf
        sql = sql & "" & vbCrLf
        ' OPEN runs the SELECT and fixes the set of matching lines before the loop starts. The
        ' Print_status updates inside the loop touch a different table, so they do not change what
        ' the cursor returns.
        sql = sql & "	OPEN b2" & vbCrLf
        ' Both FETCH statements must name the variables in the cursor's column order: denno,
        ' den_toroku_dt, row_no, company_cd.
        sql = sql & "	FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" & vbCrLf
        sql = sql & "" & vbCrLf
        ' @@fetch_status turns nonzero after the last row and ends the loop. With no matching rows
        ' the body never runs.
        sql = sql & "	WHILE @@fetch_status = 0" & vbCrLf
        ' For each fetched line, the body runs one UPDATE and then fetches the next line. With
        ' three matching lines, Print_status receives three separate UPDATE statements.
        sql = sql & "		BEGIN" & vbCrLf
        sql = sql & "		" & vbCrLf
        ' Export date, flag, scheduled date and tracking fields go back to empty or NULL for each
        ' matched line.
        sql = sql & "	UPDATE Print_status SET export_yoteidt = null, export_flg = 0 ,export_dt = null , " & vbCrLf
        ' export_yoteidt, export_dt and daihiki_amount become NULL, and export_flg becomes 0.
        ' Den_toiawase and the three daihiki_syoname fields become empty strings. Code that tests
        ' these columns must allow for this split between NULL and ''.
        sql = sql & "	Den_toiawase = '', [daihiki_Syoname1] = '', [daihiki_syoname2]= '', " & vbCrLf
        sql = sql & "	[daihiki_syoname3]= '', [daihiki_amount]= null" & vbCrLf
        ' The reset matches on the same four key values the cursor returned, so only Print_status
        ' rows with that key are changed.
        sql = sql & "    WHERE Print_status.company_cd = @com and" & vbCrLf
        ' If no Print_status row has this key, the UPDATE changes nothing and the loop moves on;
        ' the trigger never inserts rows into Print_status.
        sql = sql & "     Print_status.Denno = @denno and" & vbCrLf
        sql = sql & "     Print_status.den_toroku_dt = @torokudt and " & vbCrLf
        sql = sql & "    Print_status.row_no = @rowno " & vbCrLf
        sql = sql & "	" & vbCrLf
        ' This FETCH at the bottom of the body is what moves the loop forward. Without it
        ' @@fetch_status would stay 0 and the same line would be reset endlessly.
        sql = sql & "		FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" & vbCrLf
        sql = sql & "	END" & vbCrLf
        ' CLOSE and DEALLOCATE free the name b2. Without them, the next firing on the same
        ' connection would fail when it declares b2 again.
        sql = sql & "	CLOSE b2" & vbCrLf
        sql = sql & "	DEALLOCATE b2" & vbCrLf
        ' end closes the IF block. CLOSE and DEALLOCATE sit inside it, so they run only when the
        ' cursor was declared.
        sql = sql & "end" & vbCrLf
        sql = sql & "END"
        ' ALTER TRIGGER must be the first statement in its batch, which is why the whole
        ' definition is sent alone as one string. If the trigger does not exist, nothing is
        ' created and updates to Buy_detail behave as before.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' The primary key adds row_no to the three columns that refer to t_jutyu_h, so one
        ' t_jutyu_h row can have several rows here.
        sql = "CREATE TABLE [dbo].[t_jutyu_nyukin](" & vbCrLf
        ' The first three columns are the ones the foreign key below ties to t_jutyu_h. Their
        ' types must match those of t_jutyu_h for that constraint to be accepted.
        sql = sql & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        ' jutyu_no is numeric(6, 0), so its largest value is 999,999.
        sql = sql & "	[jutyu_no] [numeric](6, 0) NOT NULL," & vbCrLf
        sql = sql & "	[jutyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        ' row_no numbers the entries under one t_jutyu_h row. numeric(5, 0) allows numbers up to
        ' 99,999, and the key keeps each number unique within its parent row.
        sql = sql & "	[row_no] [numeric](5, 0) NOT NULL," & vbCrLf
        ' nyukin_cd is nchar(3), which is fixed length: a two-character code such as 'A1' is
        ' stored padded as 'A1 '. Comparisons with = ignore trailing spaces, so 'A1' still matches
        ' it.
        sql = sql & "	[nyukin_cd] [nchar](3) NULL," & vbCrLf
        sql = sql & "	[nyukin_dt] [datetime] NULL," & vbCrLf
        ' numeric(9,0) holds whole amounts only, up to 999,999,999.
        sql = sql & "	[nyukin_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & "	[biko] [nvarchar](50) NULL," & vbCrLf
        sql = sql & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sql = sql & "	[koshin_dt] [datetime] NULL," & vbCrLf
        ' The clustered key orders rows by company, order number, order date and entry number, so
        ' the entries for one order are stored together.
        sql = sql & " CONSTRAINT [PK_t_jutyu_nyukin] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & "	[company_cd] ASC," & vbCrLf
        sql = sql & "	[jutyu_no] ASC," & vbCrLf
        sql = sql & "	[jutyu_reg_dt] ASC," & vbCrLf
        sql = sql & "	[row_no] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf

        ' As with m_cust_tanka, this CREATE fails on a database where the table already exists,
        ' and the later ALTERs then run against that existing table.
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = ""


        ' This needs t_jutyu_nyukin from the statement above and a key on t_jutyu_h over these
        ' three columns. Deleting a t_jutyu_h row deletes its child rows. With no ON UPDATE
        ' clause, changing those key values on t_jutyu_h is refused while child rows exist.
        sql = "ALTER TABLE [dbo].[t_jutyu_nyukin]  WITH CHECK ADD  CONSTRAINT [FK_t_nyukin_t_jutyu_h] FOREIGN KEY([company_cd], [jutyu_no], [jutyu_reg_dt])" & vbCrLf
        ' The referenced list names the same three columns, in the same order, as the FOREIGN KEY
        ' list above: company with company, number with number and date with date.
        sql = sql & "REFERENCES [dbo].[t_jutyu_h] ([company_cd], [jutyu_no], [jutyu_reg_dt])" & vbCrLf
        sql = sql & "ON DELETE CASCADE" & vbCrLf

        ' On a new, empty table WITH CHECK finds nothing to validate. If the table already existed
        ' and holds rows whose t_jutyu_h row is missing, this ALTER fails on those rows.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' All four columns are added in one statement, so either all of them are added or none
        ' are.
        sql = "ALTER TABLE dbo.t_jutyu_h ADD" & vbCrLf
        ' nyukin_cd, nyukin_dt and nyukin_amount use the same types as the same-named columns in
        ' t_jutyu_nyukin: nchar(3), datetime and numeric(9, 0).
        sql = sql & "	nyukin_cd nchar(3) NULL," & vbCrLf
        sql = sql & "	nyukin_dt datetime NULL," & vbCrLf
        sql = sql & "	nyukin_amount numeric(9, 0) NULL," & vbCrLf
        ' nyukin_kakutei_flg is nchar(1) and holds one character. The default and the back-fill
        ' below both put 0 into it, which is stored as '0'.
        sql = sql & "	nyukin_kakutei_flg nchar(1) NULL"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' The default can only be added once the column exists. It applies only to rows inserted
        ' later, and the 0 is stored as '0' in the nchar(1) column.
        sql = "  ALTER TABLE dbo.t_jutyu_h ADD CONSTRAINT DF_t_jutyu_h_nyukin_kakutei_flg DEFAULT 0 FOR nyukin_kakutei_flg "
        ' The constraint name is fixed. On a second run this statement fails because the name
        ' already exists, and the column keeps the default set by the first run.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Rows that existed before got NULL when the column was added and are back-filled here.
        ' Only NULL rows are touched, so running it again changes nothing.
        sql = "UPDATE t_jutyu_h Set nyukin_kakutei_flg = 0 Where nyukin_kakutei_flg is null "
        ' This UPDATE must come after the ALTER that adds the column, or the column name is
        ' unknown. Example: three existing orders all go from NULL to '0'. A row inserted after
        ' the default was added already holds '0', so the WHERE skips it.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Called last, after every schema change and the trigger replacement have been sent.
        adddenpyo()

    End Sub


    ''' <summary>
    ''' This registers the remaining slip types, each as one INI_DenType row plus one DenType row
    ''' per company, with the same column layout as in ExcecSQL. If a type's print status should
    ''' reset when a line changes to or from it, its code must also go into both IN lists of the
    ''' trigger.
    ''' </summary>
    Private Sub adddenpyo()


        ' This sql is local to adddenpyo and has no link to the variable of the same name in
        ' ExcecSQL. Here too, each block must start with a plain assignment.
        Dim sql As String = ""

        ' From here on, each slip type is a pair of statements: a VALUES insert into INI_DenType
        ' and an INSERT ... SELECT into DenType over M_COMPANY. Within each statement the code
        ' appears twice, as text in dentype and as a number in sort_no.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '237',   " & vbCrLf
        sql = sql & "           'B2マルチﾚｰｻﾞｰA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' sort_no 237 comes right after 235 and 236 from ExcecSQL, so in an ordering by sort_no
        ' this type follows them.
        sql = sql & "           237,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' help_keyword for '237' is the code followed by a space and the slip name.
        sql = sql & "           '1', '1', '0', null, '237 B2マルチﾚｰｻﾞｰA4用紙' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '237',   " & vbCrLf
        sql = sql & "           'B2マルチﾚｰｻﾞｰA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           237,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' COMPANY_CD is unquoted, so it is read as the column of each M_COMPANY row, not as a
        ' literal. Quoting it would store the word COMPANY_CD for every company.
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '237 B2マルチﾚｰｻﾞｰA4用紙' FROM M_COMPANY ;"

        ' With this call '237' is complete: one template row, plus one row for each current
        ' company. If every insert succeeded, this is the first of the types added by adddenpyo.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '238' repeats the values of '237' apart from code, name and help text; gyosya_cd stays
        ' '1' and koguti_flg stays '0'.
        sql = sql & "  VALUES( '238',   " & vbCrLf
        sql = sql & "           'B2マルチﾚｰｻﾞｰコレクトA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           238,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '238 B2マルチﾚｰｻﾞｰコレクトA4用紙' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '238',   " & vbCrLf
        sql = sql & "           'B2マルチﾚｰｻﾞｰコレクトA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           238,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '238 B2マルチﾚｰｻﾞｰコレクトA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '239' continues the run of codes 237 to 244. All eight of those codes are inside the
        ' '237' to '436' range of the trigger's lists, so moving a line into or out of them resets
        ' its print status.
        sql = sql & "  VALUES( '239',   " & vbCrLf
        sql = sql & "           'B2マルチｲﾝｸｼﾞｪｯﾄA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           239,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '239 B2マルチｲﾝｸｼﾞｪｯﾄA4用紙' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '239',   " & vbCrLf
        sql = sql & "           'B2マルチｲﾝｸｼﾞｪｯﾄA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           239,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '239 B2マルチｲﾝｸｼﾞｪｯﾄA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '240' is the fourth type in this method. With three companies, the method has by this
        ' point added 4 template rows and 12 DenType rows, provided every insert succeeded.
        sql = sql & "  VALUES( '240',   " & vbCrLf
        sql = sql & "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           240,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '240 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '240',   " & vbCrLf
        sql = sql & "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           240,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '240 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' This adds one control row per company with fixed gyosya_cd and syubetu values. A rerun
        ' adds a second copy unless the table's key rejects it.
        sql = "INSERT INTO [m_ctrl_toiawase]" & vbCrLf
        ' m_ctrl_toiawase is given ten columns, and the SELECT supplies ten values: company_cd
        ' from m_company, followed by nine constants.
        sql = sql & "           ([company_cd]" & vbCrLf
        sql = sql & "           ,[gyosya_cd]" & vbCrLf
        sql = sql & "           ,[syubetu]" & vbCrLf
        sql = sql & "           ,[toiawase_s]" & vbCrLf
        sql = sql & "           ,[toiawase_e]" & vbCrLf
        sql = sql & "           ,[toiawase]" & vbCrLf
        sql = sql & "           ,[wariatesu]" & vbCrLf
        sql = sql & "           ,[riyokigen]" & vbCrLf
        sql = sql & "           ,[toroku_dt]" & vbCrLf
        sql = sql & "           ,[koshin_dt])" & vbCrLf
        sql = sql & "select m_company.company_cd," & vbCrLf
        ' In order, the values are: gyosya_cd 1, syubetu 8, toiawase_s, toiawase_e and toiawase
        ' empty, wariatesu 0, riyokigen NULL, and both dates from the server clock.
        sql = sql & "1, 8,'','','',0,null,getdate(),getdate()" & vbCrLf
        sql = sql & "From m_company" & vbCrLf
        ' With two companies this adds two rows; if m_company is empty, it adds none.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '241' starts the group 241 to 244, which is registered after the control row. Like the
        ' earlier types it gets gyosya_cd '1' and koguti_flg '0'.
        sql = sql & "  VALUES( '241',   " & vbCrLf
        sql = sql & "           'A5 B2着払マルチﾚｰｻﾞｰ',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           241,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '241 A5 B2着払いマルチﾚｰｻﾞｰ' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '241',   " & vbCrLf
        sql = sql & "           'A5 B2着払マルチﾚｰｻﾞｰ',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           241,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '241 A5 B2着払いマルチﾚｰｻﾞｰ' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '242' is the sixth type here; its sort_no 242 places it between 241 and 243.
        sql = sql & "  VALUES( '242',   " & vbCrLf
        sql = sql & "           'A5 B2着払マルチﾚｰｻﾞｰA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           242,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '242 A5 B2着払マルチﾚｰｻﾞｰA4用紙' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '242',   " & vbCrLf
        sql = sql & "           'A5 B2着払マルチﾚｰｻﾞｰA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           242,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '242 A5 B2着払マルチﾚｰｻﾞｰA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '243' is the seventh type. Its name and help literals are repeated word for word in the
        ' DenType statement below.
        sql = sql & "  VALUES( '243',   " & vbCrLf
        sql = sql & "           'A5 B2着払インクジェット',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           243,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '243 A5 B2着払インクジェット' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '243',   " & vbCrLf
        sql = sql & "           'A5 B2着払インクジェット',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           243,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '243 A5 B2着払インクジェット' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '244' ends the first range. With three companies and every insert succeeding, the method
        ' has by now added 8 template rows and 24 DenType rows.
        sql = sql & "  VALUES( '244',   " & vbCrLf
        sql = sql & "           'A5 B2着払インクジェットA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           244,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '244 A5 B2着払インクジェットA4用紙' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '244',   " & vbCrLf
        sql = sql & "           'A5 B2着払インクジェットA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           244,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '244 A5 B2着払インクジェットA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' This changes type 109 in the template table here and for every company in DenType below,
        ' so both tables stay in step.
        sql = "Update [dbo].[ini_dentype]" & vbCrLf
        ' Type 109 is changed in place, not inserted. If no row has dentype 109, the UPDATE
        ' affects nothing and raises no error. The number 109 is compared with dentype, which the
        ' inserts here fill with quoted text, so the server converts one side to match the other.
        sql = sql & "set koguti_flg = 0" & vbCrLf
        sql = sql & "where [dentype]= 109" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' There is no company filter, so the DenType row for type 109 changes for every company.
        sql = "Update [dbo].[dentype]" & vbCrLf
        sql = sql & "set koguti_flg = 0" & vbCrLf
        ' A single statement changes the 109 row for every company. After both updates, the
        ' template row and the company rows agree on koguti_flg for 109.
        sql = sql & "where [dentype]= 109"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '437' starts a new range after 244. The trigger's IN lists end at '436', so this code
        ' and the others above 436 added below are not among the types whose changes reset
        ' Print_status.
        sql = sql & "  VALUES( '437',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           437,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '437 ヤマト伝票 時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '437',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           437,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '437 ヤマト伝票 時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '438',   " & vbCrLf
        sql = sql & "           '日通 OAS航空',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           438,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' Unlike its neighbours, '438' carries gyosya_cd '2'. The value is repeated in the DenType
        ' statement below, and the two must match.
        sql = sql & "           '1', '2', '0', null, '438 日通 OAS航空' ) ;"


        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '438',   " & vbCrLf
        sql = sql & "           '日通 OAS航空',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           438,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '2', '0', null, '438 日通 OAS航空' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '439' goes back to gyosya_cd '1' and koguti_flg '0', like most types in this method.
        sql = sql & "  VALUES( '439',   " & vbCrLf
        sql = sql & "           '梨ヤマト伝票 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           439,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '439 梨ヤマト伝票 時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '439',   " & vbCrLf
        sql = sql & "           '梨ヤマト伝票 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           439,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '439 梨ヤマト伝票 時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '440' and '441' are registered back to back, with sort_no 440 and 441.
        sql = sql & "  VALUES( '440',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯 コレクト 代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           440,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '440 ヤマト伝票 時間帯 コレクト' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '440',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯 コレクト 代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           440,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '440 ヤマト伝票 時間帯 コレクト' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '441' takes sort_no 441, so in an ordering by sort_no it comes right after '440'.
        sql = sql & "  VALUES( '441',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯 コレクト 代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           441,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '440 ヤマト伝票 時間帯 コレクト' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '441',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯 コレクト 代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           441,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '440 ヤマト伝票 時間帯 コレクト' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '442' is the fourteenth type registered here. With three companies it brings the DenType
        ' rows added by this method to 42, if every insert succeeded.
        sql = sql & "  VALUES( '442',   " & vbCrLf
        sql = sql & "           'ヤマト新伝票2 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           442,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '442 ヤマト新伝票2 時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '442',   " & vbCrLf
        sql = sql & "           'ヤマト新伝票2 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           442,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '442 ヤマト新伝票2 時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '443' uses the same flag values as '437' through '442'; only its code, name and help
        ' text differ.
        sql = sql & "  VALUES( '443',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(山梨) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           443,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '443 ヤマト伝票(山梨) 時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '443',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(山梨) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           443,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '443 ヤマト伝票(山梨) 時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '444',   " & vbCrLf
        sql = sql & "           'ゆうパック伝票梨原票',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           444,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' '444' is the first type here with gyosya_cd '10'. '455' and '461' below use the same
        ' value.
        sql = sql & "           '1', '10', '0', null, '444 ゆうパック伝票梨原票' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '444',   " & vbCrLf
        sql = sql & "           'ゆうパック伝票梨原票',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           444,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '444 ゆうパック伝票梨原票' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '445',   " & vbCrLf
        sql = sql & "           'obdarex',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           445,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' '445' and '446' both use gyosya_cd '998' in the template row and in the company rows.
        sql = sql & "           '1', '998', '0', null, '445 obdarex' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '445',   " & vbCrLf
        sql = sql & "           'obdarex',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           445,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '998', '0', null, '445 obdarex' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '446',   " & vbCrLf
        sql = sql & "           'うのまち重機小口',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           446,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' '446' is the only type in this file with koguti_flg '1'; every other INI_DenType and
        ' DenType insert here passes '0' in that position.
        sql = sql & "           '1', '998', '1', null, '446 うのまち重機小口' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '446',   " & vbCrLf
        sql = sql & "           'うのまち重機小口',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           446,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '998', '1', null, '446 うのまち重機小口' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '447' is the nineteenth type here, and its sort_no of 447 follows 446.
        sql = sql & "  VALUES( '447',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(信州) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           447,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '447 ヤマト伝票(信州) 時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '447',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(信州) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           447,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '447 ヤマト伝票(信州) 時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '448' keeps gyosya_cd '1' and koguti_flg '0'. After this pair, the method has added 20
        ' template rows, if every insert succeeded.
        sql = sql & "  VALUES( '448',   " & vbCrLf
        sql = sql & "           'ヤマト伝票5 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           448,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '448 ヤマト伝票5 時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '448',   " & vbCrLf
        sql = sql & "           'ヤマト伝票5 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           448,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '448 ヤマト伝票5 時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '449' and '450' form a pair, with sort_no 449 and 450.
        sql = sql & "  VALUES( '449',   " & vbCrLf
        sql = sql & "           ' ヤマトコレクト5時間帯変更 代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           449,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '449 ヤマトコレクト5時間帯変更 代金表示有' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '449',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5時間帯変更 代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           449,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '449 ヤマトコレクト5時間帯変更 代金表示有' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '450' takes sort_no 450, so in an ordering by sort_no it comes right after '449'.
        sql = sql & "  VALUES( '450',   " & vbCrLf
        sql = sql & "           ' ヤマトコレクト5時間帯変更 代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           450,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '449 ヤマトコレクト5時間帯変更 代金表示無' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '450',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5時間帯変更 代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           450,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '449 ヤマトコレクト5時間帯変更 代金表示無' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '451' is the twenty-third type. With three companies, the DenType rows added so far
        ' reach 69, if every insert succeeded.
        sql = sql & "  VALUES( '451',   " & vbCrLf
        sql = sql & "           ' ヤマト伝票-茨城時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           451,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '451 ヤマト伝票-茨城時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The space before the comma after '451' has no effect, since SQL ignores whitespace
        ' between tokens.
        sql = sql & "  SELECT '451' ,  " & vbCrLf
        sql = sql & "           'ヤマト伝票-茨城時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           451,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '451 ヤマト伝票-茨城時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '452' uses the standard flag values: denflg '1', gyosya_cd '1' and koguti_flg '0'.
        sql = sql & "  VALUES( '452',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ3',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           452,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '452 ヤマトグローバルエクスプレス3' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '452',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ3',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           452,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '452 ヤマトグローバルエクスプレス3' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '453' is the twenty-fifth type, with sort_no 453.
        sql = sql & "  VALUES( '453',   " & vbCrLf
        sql = sql & "           ' ヤマト伝票-タイムサービス',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           453,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '453 ヤマト伝票-タイムサービス' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '453' ,  " & vbCrLf
        sql = sql & "           'ヤマト伝票-タイムサービス',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           453,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '453 ヤマト伝票-タイムサービス' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '454' repeats the '453' flag values; only its code, name and help text change.
        sql = sql & "  VALUES( '454',   " & vbCrLf
        sql = sql & "           ' ヤマト伝票-マンゴー',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           454,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '454 ヤマト伝票-マンゴー' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '454' ,  " & vbCrLf
        sql = sql & "           'ヤマト伝票-マンゴー',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           454,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '454 ヤマト伝票-マンゴー' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '455' is the second type here with gyosya_cd '10', after '444'.
        sql = sql & "  VALUES( '455',   " & vbCrLf
        sql = sql & "           'ゆうパック伝票着払い',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           455,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '455 ゆうパック伝票着払い' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '455',   " & vbCrLf
        sql = sql & "           'ゆうパック伝票着払い',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           455,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '455 ゆうパック伝票着払い' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '245' is inserted after '455', but its sort_no is 245. In an ordering by sort_no it
        ' therefore sits between 244 and 246, not at the end; the insertion order in this method
        ' does not decide that ordering.
        sql = sql & "  VALUES( '245',   " & vbCrLf
        sql = sql & "           'B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           245,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '245 B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '245',   " & vbCrLf
        sql = sql & "           'B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           245,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '245 B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '246' completes the pair 245 and 246. Both codes fall inside the trigger's '237' to
        ' '436' range.
        sql = sql & "  VALUES( '246',   " & vbCrLf
        sql = sql & "           'B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           246,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '246 B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '246',   " & vbCrLf
        sql = sql & "           'B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           246,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '246 B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' This is the same per-company control row as earlier in this method, with syubetu 9 in
        ' place of 8.
        sql = "INSERT INTO [m_ctrl_toiawase]" & vbCrLf
        sql = sql & "           ([company_cd]" & vbCrLf
        sql = sql & "           ,[gyosya_cd]" & vbCrLf
        sql = sql & "           ,[syubetu]" & vbCrLf
        sql = sql & "           ,[toiawase_s]" & vbCrLf
        sql = sql & "           ,[toiawase_e]" & vbCrLf
        sql = sql & "           ,[toiawase]" & vbCrLf
        sql = sql & "           ,[wariatesu]" & vbCrLf
        sql = sql & "           ,[riyokigen]" & vbCrLf
        sql = sql & "           ,[toroku_dt]" & vbCrLf
        sql = sql & "           ,[koshin_dt])" & vbCrLf
        sql = sql & "select m_company.company_cd," & vbCrLf
        ' This is the second control row per company, with syubetu 9. After one run each company
        ' has a row for syubetu 8 and one for 9, both with gyosya_cd 1.
        sql = sql & "1, 9,'','','',0,null,getdate(),getdate()" & vbCrLf
        sql = sql & "From m_company" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '456' resumes the 45x range after the control row; it is the thirtieth type registered
        ' here.
        sql = sql & "  VALUES( '456',   " & vbCrLf
        sql = sql & "           ' ヤマト伝票フォント拡大2',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           456,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '456 ヤマト伝票フォント拡大2' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '456' ,  " & vbCrLf
        sql = sql & "           'ヤマト伝票フォント拡大2',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           456,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '456 ヤマト伝票フォント拡大2' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '457' has sort_no 457 and the standard flag values.
        sql = sql & "  VALUES( '457',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯変更クール',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           457,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '457 ヤマト伝票 時間帯変更クール' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '457',   " & vbCrLf
        sql = sql & "           'ヤマト伝票 時間帯変更クール',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           457,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '457 ヤマト伝票 時間帯変更クール' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '458' is the thirty-second type. With three companies the DenType rows added so far
        ' reach 96, if every insert succeeded.
        sql = sql & "  VALUES( '458',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(群馬)  時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           458,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '458 ヤマト伝票(群馬)  時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '458',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(群馬) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           458,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '458 ヤマト伝票(群馬)  時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '459' and '460' are registered next to each other, with sort_no 459 and 460.
        sql = sql & "  VALUES( '459',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(山形1)  時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           459,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '459 ヤマト伝票(山形1)  時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '459',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(山形1) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           459,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '459 ヤマト伝票(山形1)  時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '460' follows '459' in sort_no order and uses the same flag values.
        sql = sql & "  VALUES( '460',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(山形2)  時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           460,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '460 ヤマト伝票(山形2)  時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '460',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(山形2) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           460,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '460 ヤマト伝票(山形2)  時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '461' is the third type with gyosya_cd '10', after '444' and '455'.
        sql = sql & "  VALUES( '461',   " & vbCrLf
        sql = sql & "           'ゆうパック伝票8',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           461,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '461 ゆうパック伝票8' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '461',   " & vbCrLf
        sql = sql & "           'ゆうパック伝票8',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           461,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '461 ゆうパック伝票8' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '462' is the thirty-sixth type and the last code above 436 in this method.
        sql = sql & "  VALUES( '462',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(稲城)  時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           462,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '462 ヤマト伝票(稲城)  時間帯変更' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '462',   " & vbCrLf
        sql = sql & "           'ヤマト伝票(稲城) 時間帯変更',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           462,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '462 ヤマト伝票(稲城)  時間帯変更' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '250' to '253' come last. They lie inside the trigger's '237' to '436' range, so moving
        ' a line into or out of them resets its print status.
        sql = sql & "  VALUES( '250',   " & vbCrLf
        sql = sql & "           'B2-A5ﾚｰｻﾞｰｺﾚｸﾄ(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           250,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '250 B2-A5ﾚｰｻﾞｰｺﾚｸﾄ' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '250',   " & vbCrLf
        sql = sql & "           'B2-A5ﾚｰｻﾞｰｺﾚｸﾄ(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           250,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '250 B2-A5ﾚｰｻﾞｰｺﾚｸﾄ' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)


        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '251' follows '250' in sort_no order, with gyosya_cd '1' and koguti_flg '0'.
        sql = sql & "  VALUES( '251',   " & vbCrLf
        sql = sql & "           'B2-A5インクジェットコレクト(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           251,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '251 B2-A5インクジェットコレクト' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '251',   " & vbCrLf
        sql = sql & "           'B2-A5インクジェットコレクト(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           251,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '251 B2-A5インクジェットコレクト' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '252' is the thirty-ninth type registered in this method.
        sql = sql & "  VALUES( '252',   " & vbCrLf
        sql = sql & "           'B2マルチﾚｰｻﾞｰコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           252,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '252 B2マルチﾚｰｻﾞｰコレクトA4用紙' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '252',   " & vbCrLf
        sql = sql & "           'B2マルチﾚｰｻﾞｰコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           252,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '252 B2マルチﾚｰｻﾞｰコレクトA4用紙' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' '253' is the fortieth and final type. With three companies, a full run adds 40 template
        ' rows and 120 DenType rows.
        sql = sql & "  VALUES( '253',   " & vbCrLf
        sql = sql & "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           253,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '253 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' ) ;"

        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""

        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '253',   " & vbCrLf
        sql = sql & "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           253,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '253 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' FROM M_COMPANY ;"

        ' This is the last statement sent by the database step. When it returns, adddenpyo and
        ' then ExcecSQL return, and Form1_Load goes on to NgenExe.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

    End Sub
End Class
