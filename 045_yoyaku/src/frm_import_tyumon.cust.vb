' Registers one customer record from an imported order, a detail row or a bare billing name and
' phone. The customer fields are copied into a Cls_customer, with the address normalised, and
' flags are set according to the kind of order. A new customer number is then issued and the
' record is inserted on the caller's connection and transaction. The ue_Check_cust_keta routine
' checks the same source fields against their column lengths and collects the messages for each
' field that is too long.
Imports VB = Microsoft.VisualBasic
Imports cmn.cmnModule
Imports cmn.calcCommon
Imports GlovalValiable.ClsGloval

Partial Public Class frm_import_tyumon
    Inherits System.Windows.Forms.Form

    ''' <param name="flg">
    ''' 1 GBMからの新規注文時
    ''' 2 GBMからの重複抽出での新規注文時
    ''' </param>
    Private Function ue_insert_cust(flg As String, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction _
                             , Optional ByRef cust_ As cls.str_buy = Nothing, Optional ByRef cust_detail As cls.str_buydetail = Nothing _
                             , Optional ByRef seikyuid As String = Nothing, Optional ByVal seikyuname As String = Nothing, Optional ByVal seikyutel As String = Nothing) As Boolean
        ' Every exit path disposes this object, whether the number lookup or the insert fails or
        ' both succeed.
        Dim cls_cust As New cls.Cls_customer

        ' Filled in by f_get_denno. It is then written back to whichever sources were supplied, so
        ' callers can link their rows to the new customer.
        Dim rec_no As Long '受注_No
        ' When more than one source is given, the blocks run in order and each one overwrites the
        ' last. The detail row beats the order header, and a billing name beats both.
        If Not cust_ Is Nothing Then
            cls_cust.Cname = BlankCheckValue(cust_.Customer_name, TypeS.Str).ToString
            cls_cust.Cname2 = BlankCheckValue(cust_.Customer_name2, TypeS.Str).ToString
            cls_cust.Cadd1 = BlankCheckValue(cust_.Customer_add1, TypeS.Str).ToString
            cls_cust.Cadd2 = BlankCheckValue(cust_.Customer_add2, TypeS.Str).ToString
            cls_cust.Cadd3 = BlankCheckValue(cust_.Customer_add3, TypeS.Str).ToString
            cls_cust.Ctel = BlankCheckValue(cust_.Customer_tel, TypeS.Str).ToString

            ' Hyphens are removed before the zip is stored, so "123-4567" becomes "1234567". Any
            ' exception here leaves the zip empty instead of stopping the insert.
            Try
                cls_cust.Czip = BlankCheckValue(cust_.Customer_zip, TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                cls_cust.Czip = ""
            End Try
            ' The original add1 and add2 are passed together with the already-cleaned zip, so
            ' UpdateAdd can rebuild the address into the three Cadd fields.
            Call UpdateAdd(cls_cust.Czip, BlankCheckValue(cust_.Customer_add1, TypeS.Str).ToString, BlankCheckValue(cust_.Customer_add2, TypeS.Str).ToString, cls_cust.Cadd1, cls_cust.Cadd2, cls_cust.Cadd3, con, tx)
            '----住所連結
            cust_.Customer_add1 = cls_cust.Cadd1
            ' The rebuilt address is copied back into the caller's cust_, so the order keeps the
            ' same address that goes into the customer master.
            cust_.Customer_add2 = cls_cust.Cadd2
            cust_.Customer_add3 = cls_cust.Cadd3

            cls_cust.Cfax = BlankCheckValue(cust_.Customer_fax, TypeS.Str).ToString
            cls_cust.Ckeitai = BlankCheckValue(cust_.Customer_keitai, TypeS.Str).ToString
            cls_cust.Ckeisyo = BlankCheckValue(cust_.keisyo, TypeS.Str).ToString
            cls_cust.Ckana = BlankCheckValue(cust_.Customer_kana, TypeS.Str).ToString
            cls_cust.Cemail = BlankCheckValue(cust_.Customer_email, TypeS.Str).ToString
            ' The second phone and the memo are always blank for imported customers.
            cls_cust.Ctel2 = ""
            cls_cust.Cmemo = ""

        End If
        ' The same mapping as for cust_, but read from the detail row. This lets a detail-level
        ' delivery address become its own customer.
        If Not cust_detail Is Nothing Then
            cls_cust.Cname = BlankCheckValue(cust_detail.Customer_name, TypeS.Str).ToString
            cls_cust.Cname2 = BlankCheckValue(cust_detail.Customer_name2, TypeS.Str).ToString
            cls_cust.Cadd1 = BlankCheckValue(cust_detail.Customer_add1, TypeS.Str).ToString
            cls_cust.Cadd2 = BlankCheckValue(cust_detail.Customer_add2, TypeS.Str).ToString
            cls_cust.Cadd3 = BlankCheckValue(cust_detail.Customer_add3, TypeS.Str).ToString
            cls_cust.Ctel = BlankCheckValue(cust_detail.Customer_tel, TypeS.Str).ToString
            Try
                cls_cust.Czip = BlankCheckValue(cust_detail.Customer_zip, TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                cls_cust.Czip = ""
            End Try
            Call UpdateAdd(cls_cust.Czip, BlankCheckValue(cust_detail.Customer_add1, TypeS.Str).ToString, BlankCheckValue(cust_detail.Customer_add2, TypeS.Str).ToString, cls_cust.Cadd1, cls_cust.Cadd2, cls_cust.Cadd3, con, tx)
            '----住所連結
            cust_detail.Customer_add1 = cls_cust.Cadd1
            cust_detail.Customer_add2 = cls_cust.Cadd2
            cust_detail.Customer_add3 = cls_cust.Cadd3

            cls_cust.Cfax = BlankCheckValue(cust_detail.Customer_fax, TypeS.Str).ToString
            cls_cust.Ckeitai = BlankCheckValue(cust_detail.Customer_keitai, TypeS.Str).ToString
            cls_cust.Ckeisyo = BlankCheckValue(cust_detail.keisyo, TypeS.Str).ToString
            cls_cust.Ckana = BlankCheckValue(cust_detail.Customer_kana, TypeS.Str).ToString
            cls_cust.Cemail = BlankCheckValue(cust_detail.Customer_email, TypeS.Str).ToString
            cls_cust.Cmemo = ""
            cls_cust.Ctel2 = ""

        End If
        ' The test is for Nothing, so an empty-string name still takes this branch. It replaces
        ' every field with a bare record that has only a name and a phone, and sets Ckeisyo to
        ' "001".
        If Not seikyuname Is Nothing Then
            cls_cust.Cname = seikyuname
            cls_cust.Ctel = seikyutel
            cls_cust.Cname2 = ""
            cls_cust.Cadd1 = ""
            cls_cust.Cadd2 = ""
            cls_cust.Cadd3 = ""
            cls_cust.Czip = ""
            cls_cust.Cfax = ""
            cls_cust.Ckeitai = ""
            cls_cust.Ckeisyo = "001"
            cls_cust.Ckana = ""
            cls_cust.Cemail = ""
            cls_cust.Cmemo = ""
            cls_cust.Ctel2 = ""
        End If
        ' Any flg other than "1", "2" or "3" leaves all three flags and CBun exactly as the new
        ' Cls_customer set them.
        Select Case flg
            Case "1"
                '通常受付
                cls_cust.Crecflg = "0"
                cls_cust.Cseikyuflg = "0"
                cls_cust.Csendflg = "1"
                cls_cust.CBun = Nothing
            Case "2"
                '重複除外の通常受付
                cls_cust.Crecflg = "1"
                cls_cust.Cseikyuflg = "0"
                cls_cust.Csendflg = "0"
                cls_cust.CBun = Nothing
            ' Used for the billing-only record: Cseikyuflg is "1" and the other two flags are "0".
            Case "3"
                cls_cust.Crecflg = "0"
                cls_cust.Cseikyuflg = "1"
                cls_cust.Csendflg = "0"
                cls_cust.CBun = Nothing
        End Select

        'お客様Noの更新・取得()
        If f_get_denno("ok", "ok", "お客様番号", rec_no, gs_company, "2", con, tx) = False Then
            ' The number is taken before the insert. If taking it fails, nothing is inserted and
            ' the caller gets False.
            cls_cust.Dispose()
            Return False
        End If

        '   お客様マスタ登録
        If Not cls_cust.InsertCustomer(rec_no, gs_company, gs_inidenpyo, con, tx) Then
            ' If the insert fails, False is returned without setting Customer_id or seikyuid. The
            ' caller then has to deal with the transaction.
            cls_cust.Dispose()
            Return False
        End If
        ' From here on only rec_no is needed, so the customer object can be released before the
        ' IDs are handed out.
        cls_cust.Dispose()
        '顧客ＮＯ
        If Not cust_ Is Nothing Then
            ' Stored as a string, for example rec_no 1234 gives "1234".
            cust_.Customer_id = rec_no.ToString
        End If
        If Not cust_detail Is Nothing Then
            cust_detail.Customer_id = rec_no.ToString
        End If
        If Not seikyuname Is Nothing Then
            ' seikyuid is ByRef. The caller receives the new number only when the billing-name
            ' branch was used.
            seikyuid = rec_no.ToString
        End If
        Return True

    End Function
    ''' <summary>
    ''' errdata is appended to and never cleared. If it already holds text on entry, the function
    ''' returns False even when every field fits.
    ''' </summary>
    Private Function ue_Check_cust_keta(ByRef errdata As String, Optional sbuy As cls.str_buy = Nothing, Optional sbuydetail As cls.str_buydetail = Nothing) As Boolean


        If Not sbuy Is Nothing Then
            ' The limit is strictly greater than 50. A 50-character name passes and a 51-character
            ' name adds a message, even though the message says "50桁以上".
            If sbuy.Customer_name.Length > 50 Then
                errdata = errdata & "名称が50桁以上です。" & vbCrLf
            End If
            If sbuy.Customer_name2.Length > 50 Then
                errdata = errdata & "様方/会社名が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_add1, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata & "県が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_add2, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata & "住所1が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_add3, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata & "住所2が50桁以上です。" & vbCrLf
            End If

            ' Phone and fax are limited to 15 characters, counting hyphens.
            If BlankCheckValue(sbuy.Customer_tel, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata & "TELが15桁以上です。" & vbCrLf
            End If
            ' Hyphens are removed first, as in ue_insert_cust, so "123-4567" counts as 7 and
            ' passes, while "123-45678" counts as 8 and fails.
            If BlankCheckValue(sbuy.Customer_zip, TypeS.Str).ToString.Replace("-", "").Length > 7 Then
                errdata = errdata & "〒が7桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_fax, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata & "FAXが15桁以上です。" & vbCrLf
            End If
        End If
        ' If both sources are given, both are checked. The same message can then appear twice,
        ' once for the header and once for the detail.
        If Not sbuydetail Is Nothing Then
            If sbuydetail.Customer_name.Length > 50 Then
                errdata = errdata & "名称が50桁以上です。" & vbCrLf
            End If
            If sbuydetail.Customer_name2.Length > 50 Then
                errdata = errdata & "様方/会社名が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_add1, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata & "県が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_add2, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata & "住所1が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_add3, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata & "住所2が50桁以上です。" & vbCrLf
            End If

            If BlankCheckValue(sbuydetail.Customer_tel, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata & "TELが15桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_zip, TypeS.Str).ToString.Replace("-", "").Length > 7 Then
                errdata = errdata & "〒が7桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_fax, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata & "FAXが15桁以上です。" & vbCrLf
            End If
        End If
        ' All the messages are gathered before this verdict, so the caller can show every overlong
        ' field at once.
        If errdata <> "" Then
            Return False
        End If
        Return True

    End Function
End Class
