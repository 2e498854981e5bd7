Option Strict Off
Option Explicit On

Namespace Takuhai2008DataSetTableAdapters
    
    Partial Public Class Buy_detailTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)> _
        Public Overloads Overridable Function Update( _
                    ByVal Denno As Decimal,  _
                    ByVal den_toroku_dt As Date,  _
                    ByVal row_no As Decimal,  _
                    ByVal Customer_id As Global.System.Nullable(Of Decimal),  _
                    ByVal Customer_name As String,  _
                    ByVal Customer_kana As String,  _
                    ByVal Customer_zip As String,  _
                    ByVal Customer_add1 As String,  _
                    ByVal Customer_add2 As String,  _
                    ByVal Customer_add3 As String,  _
                    ByVal Customer_tel As String,  _
                    ByVal Customer_fax As String,  _
                    ByVal Customer_keitai As String,  _
                    ByVal Customer_email As String,  _
                    ByVal toroku_dt As Global.System.Nullable(Of Date),  _
                    ByVal koshin_dt As Global.System.Nullable(Of Date),  _
                    ByVal Customer_name2 As String,  _
                    ByVal syohin_id1 As String,  _
                    ByVal Syohin_su1 As Global.System.Nullable(Of Decimal),  _
                    ByVal Syohin_tanka1 As Global.System.Nullable(Of Decimal),  _
                    ByVal Syohin_amount1 As Global.System.Nullable(Of Decimal),  _
                    ByVal dentype As Global.System.Nullable(Of Decimal),  _
                    ByVal Soryo As Global.System.Nullable(Of Decimal),  _
                    ByVal kibo_hi As Global.System.Nullable(Of Date),  _
                    ByVal kibo_jikan As String,  _
                    ByVal print_flg As String,  _
                    ByVal print_su As Global.System.Nullable(Of Decimal),  _
                    ByVal syohin_id2 As String,  _
                    ByVal Syohin_su2 As Global.System.Nullable(Of Decimal),  _
                    ByVal Syohin_tanka2 As Global.System.Nullable(Of Decimal),  _
                    ByVal Syohin_amount2 As Global.System.Nullable(Of Decimal),  _
                    ByVal nosi As String,  _
                    ByVal nosiprn As String,  _
                    ByVal tekiyo_cd As String,  _
                    ByVal keisyo As String,  _
                    ByVal sort_no As Global.System.Nullable(Of Decimal),  _
                    ByVal hasou_dt As Global.System.Nullable(Of Date),  _
                    ByVal company_cd As String,  _
                    ByVal hasou_kaisu As Global.System.Nullable(Of Decimal),  _
                    ByVal haitatsu_kibo_dt As Global.System.Nullable(Of Date),  _
                    ByVal syohin_id3 As String,  _
                    ByVal Syohin_su3 As Global.System.Nullable(Of Decimal),  _
                    ByVal Syohin_tanka3 As Global.System.Nullable(Of Decimal),  _
                    ByVal Syohin_amount3 As Global.System.Nullable(Of Decimal),  _
                    ByVal coolsoryo As String,  _
                    ByVal syohin_name1 As String,  _
                    ByVal syohin_name2 As String,  _
                    ByVal syohin_name3 As String,  _
                    ByVal syo_flg1 As String,  _
                    ByVal syo_flg2 As String,  _
                    ByVal syo_flg3 As String,  _
                    ByVal print_su_koguti As Global.System.Nullable(Of Decimal),  _
                    ByVal print_dt As Global.System.Nullable(Of Date),  _
                    ByVal Original_Denno As Decimal,  _
                    ByVal Original_den_toroku_dt As Date,  _
                    ByVal Original_row_no As Decimal,  _
                    ByVal Original_Customer_id As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Customer_name As String,  _
                    ByVal Original_Customer_kana As String,  _
                    ByVal Original_Customer_zip As String,  _
                    ByVal Original_Customer_add1 As String,  _
                    ByVal Original_Customer_add2 As String,  _
                    ByVal Original_Customer_add3 As String,  _
                    ByVal Original_Customer_tel As String,  _
                    ByVal Original_Customer_fax As String,  _
                    ByVal Original_Customer_keitai As String,  _
                    ByVal Original_Customer_email As String,  _
                    ByVal Original_toroku_dt As Global.System.Nullable(Of Date),  _
                    ByVal Original_koshin_dt As Global.System.Nullable(Of Date),  _
                    ByVal Original_Customer_name2 As String,  _
                    ByVal Original_syohin_id1 As String,  _
                    ByVal Original_Syohin_su1 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Syohin_tanka1 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Syohin_amount1 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_dentype As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Soryo As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_kibo_hi As Global.System.Nullable(Of Date),  _
                    ByVal Original_kibo_jikan As String,  _
                    ByVal Original_print_flg As String,  _
                    ByVal Original_print_su As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_syohin_id2 As String,  _
                    ByVal Original_Syohin_su2 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Syohin_tanka2 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Syohin_amount2 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_nosi As String,  _
                    ByVal Original_nosiprn As String,  _
                    ByVal Original_tekiyo_cd As String,  _
                    ByVal Original_keisyo As String,  _
                    ByVal Original_sort_no As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_hasou_dt As Global.System.Nullable(Of Date),  _
                    ByVal Original_company_cd As String,  _
                    ByVal Original_hasou_kaisu As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_haitatsu_kibo_dt As Global.System.Nullable(Of Date),  _
                    ByVal Original_syohin_id3 As String,  _
                    ByVal Original_Syohin_su3 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Syohin_tanka3 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Syohin_amount3 As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_coolsoryo As String,  _
                    ByVal Original_syohin_name1 As String,  _
                    ByVal Original_syohin_name2 As String,  _
                    ByVal Original_syohin_name3 As String,  _
                    ByVal Original_syo_flg1 As String,  _
                    ByVal Original_syo_flg2 As String,  _
                    ByVal Original_syo_flg3 As String,  _
                    ByVal Original_print_su_koguti As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_print_dt As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Denno,Decimal)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(den_toroku_dt,Date)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(row_no,Decimal)
            If (Customer_id.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Customer_id.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Customer_name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Customer_name,String)
            End If
            If (Customer_kana Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Customer_kana,String)
            End If
            If (Customer_zip Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Customer_zip,String)
            End If
            If (Customer_add1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Customer_add1,String)
            End If
            If (Customer_add2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Customer_add2,String)
            End If
            If (Customer_add3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Customer_add3,String)
            End If
            If (Customer_tel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Customer_tel,String)
            End If
            If (Customer_fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Customer_fax,String)
            End If
            If (Customer_keitai Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Customer_keitai,String)
            End If
            If (Customer_email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Customer_email,String)
            End If
            If (toroku_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(toroku_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (koshin_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(koshin_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Customer_name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Customer_name2,String)
            End If
            If (syohin_id1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(syohin_id1,String)
            End If
            If (Syohin_su1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Syohin_su1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Syohin_tanka1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Syohin_tanka1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Syohin_amount1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Syohin_amount1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (dentype.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(dentype.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Soryo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Soryo.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (kibo_hi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(kibo_hi.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (kibo_jikan Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(kibo_jikan,String)
            End If
            If (print_flg Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(print_flg,String)
            End If
            If (print_su.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(print_su.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (syohin_id2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(syohin_id2,String)
            End If
            If (Syohin_su2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Syohin_su2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Syohin_tanka2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Syohin_tanka2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Syohin_amount2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Syohin_amount2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (nosi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(nosi,String)
            End If
            If (nosiprn Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(nosiprn,String)
            End If
            If (tekiyo_cd Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(tekiyo_cd,String)
            End If
            If (keisyo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(keisyo,String)
            End If
            If (sort_no.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(sort_no.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (hasou_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(hasou_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (company_cd Is Nothing) Then
                Throw New Global.System.ArgumentNullException("company_cd")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(company_cd,String)
            End If
            If (hasou_kaisu.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(hasou_kaisu.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (haitatsu_kibo_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(haitatsu_kibo_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (syohin_id3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(syohin_id3,String)
            End If
            If (Syohin_su3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Syohin_su3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Syohin_tanka3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Syohin_tanka3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Syohin_amount3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Syohin_amount3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (coolsoryo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(coolsoryo,String)
            End If
            If (syohin_name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(syohin_name1,String)
            End If
            If (syohin_name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(syohin_name2,String)
            End If
            If (syohin_name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(syohin_name3,String)
            End If
            If (syo_flg1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(syo_flg1,String)
            End If
            If (syo_flg2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(syo_flg2,String)
            End If
            If (syo_flg3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(syo_flg3,String)
            End If
            If (print_su_koguti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(print_su_koguti.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (print_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(print_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_Denno,Decimal)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_den_toroku_dt,Date)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_row_no,Decimal)
            If (Original_Customer_id.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_Customer_id.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Original_Customer_name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_Customer_name,String)
            End If
            If (Original_Customer_kana Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_Customer_kana,String)
            End If
            If (Original_Customer_zip Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_Customer_zip,String)
            End If
            If (Original_Customer_add1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_Customer_add1,String)
            End If
            If (Original_Customer_add2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_Customer_add2,String)
            End If
            If (Original_Customer_add3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_Customer_add3,String)
            End If
            If (Original_Customer_tel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_Customer_tel,String)
            End If
            If (Original_Customer_fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_Customer_fax,String)
            End If
            If (Original_Customer_keitai Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Customer_keitai,String)
            End If
            If (Original_Customer_email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Customer_email,String)
            End If
            If (Original_toroku_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_toroku_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_koshin_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_koshin_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_Customer_name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Customer_name2,String)
            End If
            If (Original_syohin_id1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_syohin_id1,String)
            End If
            If (Original_Syohin_su1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_Syohin_su1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_Syohin_tanka1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_Syohin_tanka1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_Syohin_amount1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_Syohin_amount1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_dentype.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_dentype.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (Original_Soryo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Soryo.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            End If
            If (Original_kibo_hi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_kibo_hi.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            End If
            If (Original_kibo_jikan Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_kibo_jikan,String)
            End If
            If (Original_print_flg Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_print_flg,String)
            End If
            If (Original_print_su.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_print_su.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            If (Original_syohin_id2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_syohin_id2,String)
            End If
            If (Original_Syohin_su2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_Syohin_su2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Original_Syohin_tanka2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_Syohin_tanka2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (Original_Syohin_amount2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_Syohin_amount2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_nosi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_nosi,String)
            End If
            If (Original_nosiprn Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_nosiprn,String)
            End If
            If (Original_tekiyo_cd Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_tekiyo_cd,String)
            End If
            If (Original_keisyo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_keisyo,String)
            End If
            If (Original_sort_no.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_sort_no.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_hasou_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_hasou_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (Original_company_cd Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_company_cd")
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_company_cd,String)
            End If
            If (Original_hasou_kaisu.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_hasou_kaisu.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            If (Original_haitatsu_kibo_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_haitatsu_kibo_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            If (Original_syohin_id3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_syohin_id3,String)
            End If
            If (Original_Syohin_su3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_Syohin_su3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            End If
            If (Original_Syohin_tanka3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_Syohin_tanka3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            End If
            If (Original_Syohin_amount3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_Syohin_amount3.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            End If
            If (Original_coolsoryo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_coolsoryo,String)
            End If
            If (Original_syohin_name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_syohin_name1,String)
            End If
            If (Original_syohin_name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_syohin_name2,String)
            End If
            If (Original_syohin_name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_syohin_name3,String)
            End If
            If (Original_syo_flg1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_syo_flg1,String)
            End If
            If (Original_syo_flg2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_syo_flg2,String)
            End If
            If (Original_syo_flg3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_syo_flg3,String)
            End If
            If (Original_print_su_koguti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_print_su_koguti.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            End If
            If (Original_print_dt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_print_dt.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
