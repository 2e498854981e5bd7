Namespace Takuhai2008DataSetTableAdapters
    
    Partial Public Class Buy_detailTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Denno As Decimal, ByVal den_toroku_dt As Date, ByVal row_no As Decimal, ByVal Customer_id As Global.System.Nullable(Of Decimal), ByVal Customer_name As String, ByVal Customer_kana As String, ByVal Customer_zip As String, ByVal Customer_add1 As String, ByVal Customer_add2 As String, ByVal Customer_add3 As String, ByVal Customer_tel As String, ByVal Customer_fax As String, ByVal Customer_keitai As String, ByVal Customer_email As String, ByVal toroku_dt As Global.System.Nullable(Of Date), ByVal koshin_dt As Global.System.Nullable(Of Date), ByVal Customer_name2 As String, ByVal syohin_id1 As String, ByVal Syohin_su1 As Global.System.Nullable(Of Decimal), ByVal Syohin_tanka1 As Global.System.Nullable(Of Decimal), ByVal Syohin_amount1 As Global.System.Nullable(Of Decimal), ByVal dentype As Global.System.Nullable(Of Decimal), ByVal Soryo As Global.System.Nullable(Of Decimal), ByVal kibo_hi As Global.System.Nullable(Of Date), ByVal kibo_jikan As String, ByVal print_flg As String, ByVal print_su As Global.System.Nullable(Of Decimal), ByVal syohin_id2 As String, ByVal Syohin_su2 As Global.System.Nullable(Of Decimal), ByVal Syohin_tanka2 As Global.System.Nullable(Of Decimal), ByVal Syohin_amount2 As Global.System.Nullable(Of Decimal), ByVal nosi As String, ByVal nosiprn As String, ByVal tekiyo_cd As String, ByVal keisyo As String, ByVal sort_no As Global.System.Nullable(Of Decimal), ByVal hasou_dt As Global.System.Nullable(Of Date), ByVal company_cd As String, ByVal hasou_kaisu As Global.System.Nullable(Of Decimal), ByVal haitatsu_kibo_dt As Global.System.Nullable(Of Date), ByVal syohin_id3 As String, ByVal Syohin_su3 As Global.System.Nullable(Of Decimal), ByVal Syohin_tanka3 As Global.System.Nullable(Of Decimal), ByVal Syohin_amount3 As Global.System.Nullable(Of Decimal), ByVal coolsoryo As String, ByVal syohin_name1 As String, ByVal syohin_name2 As String, ByVal syohin_name3 As String, ByVal syo_flg1 As String, ByVal syo_flg2 As String, ByVal syo_flg3 As String, ByVal print_su_koguti As Global.System.Nullable(Of Decimal), ByVal print_dt As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Denno,Decimal)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(den_toroku_dt,Date)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(row_no,Decimal)
            If (Customer_id.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Customer_id.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Customer_name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Customer_name,String)
            End If
            If (Customer_kana Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Customer_kana,String)
            End If
            If (Customer_zip Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Customer_zip,String)
            End If
            If (Customer_add1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Customer_add1,String)
            End If
            If (Customer_add2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Customer_add2,String)
            End If
            If (Customer_add3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Customer_add3,String)
            End If
            If (Customer_tel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Customer_tel,String)
            End If
            If (Customer_fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Customer_fax,String)
            End If
            If (Customer_keitai Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Customer_keitai,String)
            End If
            If (Customer_email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Customer_email,String)
            End If
            If (toroku_dt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(toroku_dt.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (koshin_dt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(koshin_dt.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Customer_name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Customer_name2,String)
            End If
            If (syohin_id1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(syohin_id1,String)
            End If
            If (Syohin_su1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Syohin_su1.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Syohin_tanka1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Syohin_tanka1.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Syohin_amount1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Syohin_amount1.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (dentype.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(dentype.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Soryo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Soryo.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (kibo_hi.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(kibo_hi.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (kibo_jikan Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(kibo_jikan,String)
            End If
            If (print_flg Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(print_flg,String)
            End If
            If (print_su.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(print_su.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (syohin_id2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(syohin_id2,String)
            End If
            If (Syohin_su2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Syohin_su2.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Syohin_tanka2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Syohin_tanka2.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Syohin_amount2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Syohin_amount2.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (nosi Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(nosi,String)
            End If
            If (nosiprn Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(nosiprn,String)
            End If
            If (tekiyo_cd Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(tekiyo_cd,String)
            End If
            If (keisyo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(keisyo,String)
            End If
            If (sort_no.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(sort_no.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (hasou_dt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(hasou_dt.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (company_cd Is Nothing) Then
                Throw New Global.System.ArgumentNullException("company_cd")
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(company_cd,String)
            End If
            If (hasou_kaisu.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(hasou_kaisu.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (haitatsu_kibo_dt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(haitatsu_kibo_dt.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (syohin_id3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(syohin_id3,String)
            End If
            If (Syohin_su3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Syohin_su3.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Syohin_tanka3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Syohin_tanka3.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Syohin_amount3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Syohin_amount3.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (coolsoryo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(coolsoryo,String)
            End If
            If (syohin_name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(syohin_name1,String)
            End If
            If (syohin_name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(syohin_name2,String)
            End If
            If (syohin_name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(syohin_name3,String)
            End If
            If (syo_flg1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(syo_flg1,String)
            End If
            If (syo_flg2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(syo_flg2,String)
            End If
            If (syo_flg3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(syo_flg3,String)
            End If
            If (print_su_koguti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(print_su_koguti.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (print_dt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(print_dt.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
