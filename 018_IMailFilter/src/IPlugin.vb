''' <summary>
''' A mail filter: mailimport finds each class implementing this in the program's folder and offers it every new order mail.
''' </summary>
Public Interface IPlugin
    Enum FilterStatus
        OK
        NG
        [ERROR]
    End Enum

    ReadOnly Property Name As String
    ReadOnly Property Key As String
    ''' <summary>The labelled items a mail may hold, offered by the settings screen for each order field.</summary>
    ReadOnly Property ItemName As String()
    ReadOnly Property errmessage As String

    Sub Initialize(company As String)
    Function ExecTitleFilter(title As String, from As String) As FilterStatus
    Function ExecFilter(title As String, body As String, sendtime As String, ByRef buy As cls.str_buy, ByRef buydetail As List(Of cls.str_buydetail)) As FilterStatus
End Interface
