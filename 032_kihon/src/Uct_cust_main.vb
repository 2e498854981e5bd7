''' <summary>
''' The main お客様情報 panel of the お客様登録 screens: the customer panel of 028 with what these screens add.
''' </summary>
Public Class Uct_cust_main
    Inherits Uct_CTIcust_main

    Public Delegate Sub ue_Parent_copyEventHandler(ByVal id As Long)
    Public Event ue_Parent_copy As ue_Parent_copyEventHandler

    Public Sub ue_clsGlobal(ByVal val As Object)
        ClsGloval = val
    End Sub

    ''' <summary>The merge hands over the other rows' texts, each after a line break, to follow the kept text.</summary>
    Public Sub Txt_Set_memo1(ByVal val As String)
        txt_cust_memo.Text &= val
    End Sub

    Public Sub Txt_Set_memo2(ByVal val As String)
        txt_cust_memo2.Text &= val
    End Sub

    Public Sub Txt_Set_priority_comment(ByVal val As String)
        txt_priority_comment.Text &= val
    End Sub

End Class
