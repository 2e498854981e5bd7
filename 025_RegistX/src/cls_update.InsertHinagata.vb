' Rebuilds the m_hinagata table of template rows and adds one m_mail settings row by running a
' fixed series of SQL statements built entirely from string literals. InsertHinagata first deletes
' every m_hinagata row, then inserts rows grouped by kbn: '1' for the reservation sections (予約,
' 予約-スポット, 予約-定期), '2' for planned goods and one 送り状 row, '3' for shipping-slip and goods rows,
' '4' for billing, and '9' for comments and the client, billing-address and delivery-address
' details. Each statement is passed on its own to MySqlInsertNonErr through the one reused strSql
' variable, so the order of the calls is the order in which the table sees them. A few UPDATE and
' DELETE statements change rows inserted earlier in the same run, so they depend on staying below
' the inserts they target.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports cmn
Imports System.Data.SqlClient


Partial Public Class cls_update
    Implements System.IDisposable


    ''' <summary>
    ''' Each m_hinagata row holds kbn, bunrui_name (section label), button_name (label),
    ''' column_name, replace_char (a bracketed marker such as 【予約番号】) and test_replace (sample
    ''' text). The statements run strictly in sequence. No transaction is opened and no return value
    ''' is checked in this method, so if MySqlInsertNonErr throws, every statement after the failing
    ''' one is skipped and the table keeps only what ran before it. Because it is Private, it is
    ''' reached only from other members of cls_update.
    ''' </summary>
    Private Sub InsertHinagata()
        ' One buffer serves every statement. Each block assigns a complete new SQL string before
        ' its call, so no text carries over from one statement to the next.
        Dim strSql As String = ""

        ' Has no WHERE, so every existing m_hinagata row is removed, including rows added by
        ' anything other than this method. Because of this, a second run ends with the same
        ' contents rather than duplicates, and the later UPDATE and DELETE statements see only
        ' rows this run inserted. This has to stay the first statement: if it were moved below any
        ' insert, it would wipe that insert.
        strSql = "Delete From m_hinagata "
        MySqlInsertNonErr(strSql)

        '予約メール
        strSql = ""
        ' Opens the kbn '1' / 予約 section: the reservation number column reserve_no, marker 【予約番号】,
        ' sample 999999. This bunrui_name runs through the のし名称 row and gets 23 rows in total,
        ' counting the seven weekday rows.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'予約番号' ,'reserve_no' " & _
                            " ,'【予約番号】','999999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Writes a mail-settings row rather than a template row, placed between two 予約 inserts.
        ' Its position has no effect on m_hinagata. m_mail is not cleared here, unlike m_hinagata,
        ' so every run issues this insert against whatever m_mail rows already exist. The ports
        ' are written as the text '25' and '110', the standard SMTP and POP3 ports. id is '1' and
        ' popflg is '0', and the server, user, password and sender fields are given empty
        ' literals.
        strSql = "INSERT INTO [m_mail] ([smtpserver] ,[smtpuser] ,[smtppass] ,[smtpport] " & _
                            " ,[id] ,[fromadd], popflg, popserver, popport)" & _
                            " VALUES ('' ,'','' ,'25' " & _
                            " ,'1','','0','','110')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Reservation date column yoyakudt with a sample in the form 0000/00/00. The other date
        ' rows in this method use the same slash form for their samples.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'予約日' ,'yoyakudt' " & _
                            " ,'【予約日】','0000/00/00')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The sample スポット matches the name of the 予約-スポット section that follows, so a test
        ' rendering of the order type reads as a spot order.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'オーダータイプ' ,'ordertype' " & _
                            " ,'【オーダータイプ】','スポット')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'予約メモ' ,'order_memo' " & _
                            " ,'【予約メモ】','XXXXXXXXXXXXXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' column_name nyukin_name also appears on the kbn '4' 受付時入金方法 row further down. That row
        ' is deleted again, so after the method only this 予約 row uses nyukin_name.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'支払い方法' ,'nyukin_name' " & _
                            " ,'【支払い方法】','現金入金')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The replace_char gets a 予約- prefix, giving 【予約-配達希望時間】, while the kbn '3' row with the
        ' same button_name 配達希望時間 uses 【配達希望時間】. The two rows therefore differ in marker even
        ' though their labels match. Keep markers distinct like this when adding rows that share a
        ' label.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達希望時間' ,'jikan_name' " & _
                            " ,'【予約-配達希望時間】','午前中')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Starts seven rows, Monday through Sunday (月 火 水 木 金 土 日), one per yobi_ column, each
        ' with sample 可. The 予約-定期 section repeats the pattern with period_yobi_ columns and
        ' markers 【配達曜日（…）】 without 不可, so the two sets of weekday markers stay distinct.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（月）' ,'yobi_getu' " & _
                            " ,'【配達不可曜日（月）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（火）' ,'yobi_ka' " & _
                            " ,'【配達不可曜日（火）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（水）' ,'yobi_sui' " & _
                            " ,'【配達不可曜日（水）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（木）' ,'yobi_moku' " & _
                            " ,'【配達不可曜日（木）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（金）' ,'yobi_kin' " & _
                            " ,'【配達不可曜日（金）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（土）' ,'yobi_do' " & _
                            " ,'【配達不可曜日（土）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Last of the seven 不可曜日 rows. Its column yobi_niti completes the set yobi_getu, yobi_ka,
        ' yobi_sui, yobi_moku, yobi_kin, yobi_do, yobi_niti.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'配達不可曜日（日）' ,'yobi_niti' " & _
                            " ,'【配達不可曜日（日）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Inserted with the ゴールデンウィーク label and marker, then renamed by the UPDATE right after it.
        ' The row that remains keeps column_name goldenok and sample 可, but carries button_name
        ' 祝日期間中送付 and marker 【祝日期間中送付】.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'ゴールデンウィーク送付' ,'goldenok' " & _
                            " ,'【ゴールデンウィーク送付】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The WHERE matches on button_name alone. Since the table was emptied at the start, only
        ' the goldenok row just above has that label, so one row changes. A new row given the
        ' ゴールデンウィーク送付 label would be renamed too if inserted before this statement, and would keep
        ' the old label if inserted after it.
        strSql = "Update [m_hinagata] Set [button_name] = '祝日期間中送付', " & _
                            " [replace_char]='【祝日期間中送付】' Where button_name = 'ゴールデンウィーク送付'"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' column_name gyosya_name is reused by the kbn '3' 運送業者 row, with the same sample
        ' XXXXXX宅配業者XXXXXX but the marker 【運送業者】. column_name on its own does not identify a row
        ' in this table; kbn and bunrui_name tell the rows apart.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'宅配業者' ,'gyosya_name' " & _
                            " ,'【宅配業者】','XXXXXX宅配業者XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Yes/no flag for advance contact, sample 有. The method row that follows uses the sample
        ' FAX.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'事前連絡の有無' ,'jizen_renraku' " & _
                            " ,'【事前連絡の有無】','有')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'連絡方法' ,'renraku_hoho' " & _
                            " ,'【連絡方法】','FAX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' From here the four 連絡の有無 rows drop の有無 from their markers. For example, the button
        ' 受注確認連絡の有無 gets 【受注確認連絡】. So replace_char cannot always be derived by wrapping
        ' button_name in brackets, and each marker has to be read from its own row.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'受注確認連絡の有無' ,'jutyu_renraku' " & _
                            " ,'【受注確認連絡】','有')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'入金確認連絡の有無' ,'nyukin_renraku' " & _
                            " ,'【入金確認連絡】','有')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'発送予定確認連絡の有無' ,'hassouyotei_renraku' " & _
                            " ,'【発送予定確認連絡】','有')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'発送確認連絡の有無' ,'hassou_renraku' " & _
                            " ,'【発送確認連絡】','有')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' nosi_flg here and noshi_name on the next row are spelled differently, and both must be
        ' kept exactly as written. Both markers carry the 予約- prefix, and the second one shortens
        ' its label to 【予約-のし名】.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'のしの有無' ,'nosi_flg' " & _
                            " ,'【予約-のしの有無】','有')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約' ,'のし名称' ,'noshi_name' " & _
                            " ,'【予約-のし名】','のし名称')"
        MySqlInsertNonErr(strSql)

        '予約メール
        strSql = ""
        ' Starts the 予約-スポット rows, still under kbn '1': 13 rows for the spot order's desired date
        ' and up to three items, each item having a name, quantity, unit price and amount.
        ' column_name kibo_dt is also used by the kbn '2' 送り状 row 希望日 further down.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット希望日' ,'kibo_dt' " & _
                            " ,'【スポット希望日】','0000/00/00')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The first item's column is spot_syohinname with no trailing 1, while the second and
        ' third are spot_syohinname2 and spot_syohinname3. The quantity, price and amount columns
        ' all carry suffixes 1 to 3.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品名１' ,'spot_syohinname' " & _
                            " ,'【スポット商品名１】','XXXXスポット商品名１XXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品名２' ,'spot_syohinname2' " & _
                            " ,'【スポット商品名２】','XXXXスポット商品名２XXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品名３' ,'spot_syohinname3' " & _
                            " ,'【スポット商品名３】','XXXXスポット商品名３XXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The item samples are independent placeholders rather than computed values. Quantities
        ' are 111/222/333, unit prices 4444/5555/6666 and amounts 77777/88888/99999. For item 1,
        ' 111 × 4444 = 493284, not 77777.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品数量１' ,'spot_syohin_su1' " & _
                            " ,'【スポット商品数量１】','111')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品数量２' ,'spot_syohin_su2' " & _
                            " ,'【スポット商品数量２】','222')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品数量３' ,'spot_syohin_su3' " & _
                            " ,'【スポット商品数量３】','333')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品単価１' ,'spot_syohin_tanka1' " & _
                            " ,'【スポット商品単価１】','4444')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品単価２' ,'spot_syohin_tanka2' " & _
                            " ,'【スポット商品単価２】','5555')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品単価３' ,'spot_syohin_tanka3' " & _
                            " ,'【スポット商品単価３】','6666')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The amount rows close the spot block. The 予約-定期 block that follows has no price or
        ' amount rows, only names and quantities.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品金額１' ,'spot_syohin_amount1' " & _
                            " ,'【スポット商品金額１】','77777')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品金額２' ,'spot_syohin_amount2' " & _
                            " ,'【スポット商品金額２】','88888')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-スポット' ,'スポット商品金額３' ,'spot_syohin_amount3' " & _
                            " ,'【スポット商品金額３】','99999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Starts the 予約-定期 rows (17 in total): cycle, start date, cycle days, seven delivery
        ' weekdays, end date, and three items with name and quantity. The marker 【購入サイクル】 leaves
        ' out the 定期 of the button name. The sample 10日毎 written here is replaced a few statements
        ' later.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期購入サイクル' ,'periodcycle' " & _
                            " ,'【購入サイクル】','10日毎')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Start-date sample 2222/22/22. The matching end-date row, sample 3333/33/33, is inserted
        ' only after the weekday rows, so insertion order does not keep the two dates adjacent.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期購入期間（開始）' ,'period_startdt' " & _
                            " ,'【定期購入期間（開始）】','2222/22/22')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Rewrites the sample of the periodcycle row above from 10日毎 to 毎日. The WHERE matches on
        ' the sample text only. In this run no other row carries 10日毎, so one row changes. Any row
        ' inserted above this point with that exact sample would change as well.
        strSql = "UPDATE [m_hinagata] set [test_replace] = '毎日' where [test_replace] = '10日毎'"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The cycle-days row keeps its sample 10 after the UPDATE above, because that UPDATE
        ' needed the full text 10日毎 and this row is also inserted after it ran.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期購入サイクル日数' ,'period_cycle_su' " & _
                            " ,'【購入サイクル日数】','10')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Delivery weekdays for recurring orders, Monday through Sunday, columns period_yobi_getu
        ' through period_yobi_niti, each with sample 可. The markers omit 不可, which separates them
        ' from the 予約 weekday rows.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（月）' ,'period_yobi_getu' " & _
                            " ,'【配達曜日（月）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（火）' ,'period_yobi_ka' " & _
                            " ,'【配達曜日（火）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（水）' ,'period_yobi_sui' " & _
                            " ,'【配達曜日（水）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（木）' ,'period_yobi_moku' " & _
                            " ,'【配達曜日（木）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（金）' ,'period_yobi_kin' " & _
                            " ,'【配達曜日（金）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（土）' ,'period_yobi_do' " & _
                            " ,'【配達曜日（土）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'配達曜日（日）' ,'period_yobi_niti' " & _
                            " ,'【配達曜日（日）】','可')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' End date of the recurring period, with sample 3333/33/33 in the same slash form as the
        ' other dates.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期購入期間（終了）' ,'period_enddt' " & _
                            " ,'【定期購入期間（終了）】','3333/33/33')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' As in the spot block, the first name column has no suffix (period_syohinname) while the
        ' others are period_syohinname2 and period_syohinname3.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期商品名１' ,'period_syohinname' " & _
                            " ,'【定期商品名１】','XXXX定期商品名１XXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期商品名２' ,'period_syohinname2' " & _
                            " ,'【定期商品名２】','XXXX定期商品名２XXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期商品名３' ,'period_syohinname3' " & _
                            " ,'【定期商品名３】','XXXX定期商品名３XXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The first quantity column is period_syohin_su with no 1, unlike spot_syohin_su1. The
        ' samples are 777, 888 and 999.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期商品数量１' ,'period_syohin_su' " & _
                            " ,'【定期商品数量１】','777')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期商品数量２' ,'period_syohin_su2' " & _
                            " ,'【定期商品数量２】','888')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('1' ,'予約-定期' ,'定期商品数量３' ,'period_syohin_su3' " & _
                            " ,'【定期商品数量３】','999')"
        MySqlInsertNonErr(strSql)

        '商品
        strSql = ""
        ' Starts the kbn '2' / 商品 rows: six rows for three planned items and their quantities.
        ' Each test_replace is the four-letter text 'NULL' inside single quotes, not SQL NULL. The
        ' column names syohin_su2 and syohin_su3 appear again on kbn '3' rows, so kbn is what
        ' tells those pairs apart.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'商品' ,'予定商品１' ,'syohinname' " & _
                            " ,'【予定商品１】','NULL')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'商品' ,'予定商品２' ,'syohinname2' " & _
                            " ,'【予定商品２】','NULL')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'商品' ,'予定商品３' ,'syohinname3' " & _
                            " ,'【予定商品３】','NULL')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'商品' ,'予定数量１' ,'syohin_su' " & _
                            " ,'【予定数量１】','NULL')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'商品' ,'予定数量２' ,'syohin_su2' " & _
                            " ,'【予定数量２】','NULL')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'商品' ,'予定数量３' ,'syohin_su3' " & _
                            " ,'【予定数量３】','NULL')"
        MySqlInsertNonErr(strSql)

        '送り状
        strSql = ""
        ' Although it sits among the 送り状 rows next to a kbn '2' row, this 発送予定日 row is inserted
        ' directly with kbn '3'.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'発送予定日' ,'yotei_dt' " & _
                            " ,'【発送予定日】','1111/11/11')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "Update [m_hinagata] Set [kbn] = 3 Where kbn ='2' and bunrui_name = '送り状' and button_name = '発送予定日' and column_name = 'yotei_dt' "
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The kbn '2' 送り状 row for the desired date. It reuses column_name kibo_dt from the spot
        ' block but has its own marker, 【配達予定希望日】, and the text sample 'NULL'.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('2' ,'送り状' ,'希望日' ,'kibo_dt' " & _
                            " ,'【配達予定希望日】','NULL')"
        MySqlInsertNonErr(strSql)

        '送り状
        strSql = ""
        ' Starts the kbn '3' / 商品 rows: three items, each given name, unit price, quantity and
        ' amount in that order (12 rows). The samples follow the item number: item 1 uses 1111,
        ' 111111 and 111111111, item 2 uses 2s and item 3 uses 3s. Like the spot samples, these
        ' are not price × quantity.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品名1' ,'syohin_name1' " & _
                            " ,'【商品名1】','XXXXXX商品名１XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品単価1' ,'syohin_tanka1' " & _
                            " ,'【商品単価1】','1111')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品数量1' ,'syohin_su1' " & _
                            " ,'【商品数量1】','111111')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品金額1' ,'syohin_amount1' " & _
                            " ,'【商品金額1】','111111111')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品名2' ,'syohin_name2' " & _
                            " ,'【商品名2】','XXXXXX商品名２XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品単価2' ,'syohin_tanka2' " & _
                            " ,'【商品単価2】','2222')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品数量2' ,'syohin_su2' " & _
                            " ,'【商品数量2】','222222')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品金額2' ,'syohin_amount2' " & _
                            " ,'【商品金額2】','222222222')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品名3' ,'syohin_name3' " & _
                            " ,'【商品名3】','XXXXXX商品名３XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品単価3' ,'syohin_tanka3' " & _
                            " ,'【商品単価3】','3333')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品数量3' ,'syohin_su3' " & _
                            " ,'【商品数量3】','333333')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'商品' ,'商品金額3' ,'syohin_amount3' " & _
                            " ,'【商品金額3】','333333333')"
        MySqlInsertNonErr(strSql)


        strSql = ""
        ' Starts the kbn '3' / 送り状 rows: carrier, inquiry number, desired delivery date and time,
        ' ship date, shipping fee, tax included in the cash-on-delivery amount, and the
        ' cash-on-delivery amount itself (8 rows). Together with the 発送予定日 row and the 12 goods
        ' rows, kbn '3' ends with 21 rows.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'運送業者' ,'gyosya_name' " & _
                            " ,'【運送業者】','XXXXXX宅配業者XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The inquiry-number sample is 17 digits long and is kept as text in quotes, like every
        ' other sample here.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'問い合せ番号' ,'dentoiawase' " & _
                            " ,'【問い合せ番号】','99999999999999900')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The column is spelled kibodt, with no underscore, which differs from the kibo_dt used by
        ' the spot and kbn '2' rows. Match the spelling exactly when adding or looking up rows.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'配達希望日' ,'kibodt' " & _
                            " ,'【配達希望日】','9999/99/99')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The sample 12-14時 is a time range. The 予約 row with the same label uses 午前中 and the
        ' prefixed marker 【予約-配達希望時間】.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'配達希望時間' ,'kibo_jikan' " & _
                            " ,'【配達希望時間】','12-14時')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'発送日' ,'hasoudt' " & _
                            " ,'【発送日】','8888/88/88')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'送料' ,'soryo' " & _
                            " ,'【送料】','9999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The button 代引き内消費税 is given the shorter marker 【内消費税】.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'代引き内消費税' ,'tax' " & _
                            " ,'【内消費税】','999999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('3' ,'送り状' ,'代引き金額' ,'daihiki_amount' " & _
                            " ,'【代引き金額】','999999')"
        MySqlInsertNonErr(strSql)

        '請求
        strSql = ""
        ' Starts the kbn '4' / 請求 rows: bill number, billing date, billed amount, payment date,
        ' paid amount and payment method, plus one more row that is removed right after it is
        ' inserted.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'請求番号' ,'seikyu_no' " & _
                            " ,'【請求番号】','999999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'請求日' ,'seikyudt' " & _
                            " ,'【請求日】','9999/99/99')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'請求金額' ,'seikyu_amount' " & _
                            " ,'【請求金額】','999999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'入金日' ,'nyukindt' " & _
                            " ,'【入金日】','999999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'入金金額' ,'nyukin_amount' " & _
                            " ,'【入金金額】','999999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The payment-method column here is jitunyukin. The 予約 section's payment row uses
        ' nyukin_name instead.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'入金方法' ,'jitunyukin' " & _
                            " ,'【入金方法】','XXXXX入金方法XXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Inserted under kbn '4' with column nyukin_name and then deleted by the next statement,
        ' so it is not part of the table's final contents.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('4' ,'請求' ,'受付時入金方法' ,'nyukin_name' " & _
                            " ,'【受付入金方法】','XXXXX受付入金方法XXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Matches on all four of kbn, bunrui_name, button_name and column_name, so only the row
        ' just inserted is removed and the 予約 row that also uses nyukin_name stays. kbn '4' ends
        ' with six rows.
        strSql = "Delete From [m_hinagata] where [kbn] = '4' and [bunrui_name] = '請求' and [button_name] = '受付時入金方法' and [column_name] = 'nyukin_name' "
        MySqlInsertNonErr(strSql)


        strSql = ""
        ' Starts the kbn '9' rows: three free comment columns comment1 to comment3, followed by
        ' three address groups.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'その他' ,'コメント１' ,'comment1' " & _
                            " ,'【コメント１】','XXXXXXコメント１XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'その他' ,'コメント２' ,'comment2' " & _
                            " ,'【コメント２】','XXXXXXコメント２XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'その他' ,'コメント３' ,'comment3' " & _
                            " ,'【コメント３】','XXXXXXコメント３XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'依頼主名' ,'irainusi_name' " & _
                            " ,'【依頼主名】','XXXXXX依頼主名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The phone label 電話番号 recurs in all three groups, so each marker carries its group name:
        ' 【依頼主-電話番号】, 【請求先-電話番号】, 【届け先-電話番号】. The phone and postal samples use the digits 8, 7 and
        ' 9 respectively.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'電話番号' ,'irainusi_tel' " & _
                            " ,'【依頼主-電話番号】','888-8888-8888')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The address columns are shifted by one: 県 maps to add1, 住所１ to add2 and 住所２ to add3. The
        ' 住所 number in the button name is therefore one less than the column suffix.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'県' ,'irainusi_add1' " & _
                            " ,'【依頼主-県】','XXXXXX依頼主-県名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'住所１' ,'irainusi_add2' " & _
                            " ,'【依頼主-住所1】','XXXXXX依頼主-住所1XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'住所２' ,'irainusi_add3' " & _
                            " ,'【依頼主-住所2】','XXXXXX依頼主-住所2XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The company field goes to the name2 column (irainusi_name2), not to a column named after
        ' 会社. The other two groups follow the same pattern.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'会社' ,'irainusi_name2' " & _
                            " ,'【依頼主-会社】','XXXXXX依頼主-会社名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'依頼主' ,'郵便番号' ,'irainusi_zip' " & _
                            " ,'【依頼主-郵便番号】','888-8888')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' 請求先 group, the same seven fields as 依頼主 with seikyusaki_ columns and 7-digit samples
        ' such as 777-7777-7777.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'請求先名' ,'seikyusaki_name' " & _
                            " ,'【請求先名 】','XXXXXX請求先名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'電話番号' ,'seikyusaki_tel' " & _
                            " ,'【請求先-電話番号】','777-7777-7777')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'県' ,'seikyusaki_add1' " & _
                            " ,'【請求先-県】','XXXXXX請求先-県名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'住所１' ,'seikyusaki_add2' " & _
                            " ,'【請求先-住所1】','XXXXXX請求先-住所1XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'住所２' ,'seikyusaki_add3' " & _
                            " ,'【請求先-住所2】','XXXXXX請求先-住所2XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'会社' ,'seikyusaki_name2' " & _
                            " ,'【請求先-会社】','XXXXXX請求先-会社XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'請求先' ,'郵便番号' ,'seikyusaki_zip' " & _
                            " ,'【請求先-郵便番号】','777-7777')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'届け先名' ,'todokesaki_name' " & _
                            " ,'【届け先名】','XXXXXX届け先名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'電話番号' ,'todokesaki_tel' " & _
                            " ,'【届け先-電話番号】','999-9999-9999')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'県' ,'todokesaki_add1' " & _
                            " ,'【届け先-県】','XXXXXX届け先-県名XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'住所１' ,'todokesaki_add2' " & _
                            " ,'【届け先-住所1】','XXXXXX届け先-住所1XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'住所２' ,'todokesaki_add3' " & _
                            " ,'【届け先-住所2】','XXXXXX届け先-住所2XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'会社' ,'todokesaki_name2' " & _
                            " ,'【届け先-会社】','XXXXXX届け先-会社XXXXXX')"
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Last insert. If every statement succeeds, m_hinagata ends with 111 rows: 53 under kbn
        ' '1', 7 under '2', 21 under '3', 6 under '4' and 24 under '9'.
        strSql = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name] " & _
                            " ,[replace_char] ,[test_replace])" & _
                            " VALUES ('9' ,'届け先' ,'郵便番号' ,'todokesaki_zip' " & _
                            " ,'【届け先-郵便番号】','999-9999')"
        MySqlInsertNonErr(strSql)


        strSql = ""

    End Sub
End Class
