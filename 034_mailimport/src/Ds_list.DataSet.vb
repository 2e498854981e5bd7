Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

''' <summary>
''' The typed DataSet Ds_list: the table MailData that rpt_mailcheck prints.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code")>
Partial Public Class Ds_list
    Inherits Global.System.Data.DataSet

    Private tableMailData As MailDataDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Ds_list"
        Me.tableMailData = New MailDataDataTable()
        MyBase.Tables.Add(Me.tableMailData)
    End Sub

    Public ReadOnly Property MailData() As MailDataDataTable
        Get
            Return Me.tableMailData
        End Get
    End Property

    Public Class MailDataDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("MailData")
            Me.Columns.Add("id", GetType(Decimal))
            Me.Columns.Add("company_cd", GetType(String))
            Me.Columns.Add("fromadd", GetType(String))
            Me.Columns.Add("replyadd", GetType(String))
            Me.Columns.Add("toadd", GetType(String))
            Me.Columns.Add("subject", GetType(String))
            Me.Columns.Add("sendtime", GetType(Date))
            Me.Columns.Add("body", GetType(String))
            Me.Columns.Add("mailid", GetType(String))
            Me.Columns.Add("impflg", GetType(String))
            Me.Columns.Add("denno", GetType(Decimal))
            Me.Columns.Add("den_toroku_dt", GetType(Date))
            Me.Columns.Add("checkflg", GetType(String))
            Me.Columns.Add("mailfilter", GetType(String))
            Me.Columns.Add("errmsg", GetType(String))
            Me.Columns.Add("importdt", GetType(Date))
        End Sub

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function
    End Class
End Class

Namespace Ds_listTableAdapters

    ''' <summary>
    ''' Fills Ds_list.MailData with the one stored mail of the given id.
    ''' </summary>
    Public Class MailDataTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property Connection As SqlConnection = New SqlConnection(My.Settings.ConnectionString)
        Public Property CommandTimeout As Integer = 30

        Public Function Fill(ByVal dataTable As Ds_list.MailDataDataTable, ByVal id As String) As Integer
            Using cmd As New SqlCommand("SELECT id, company_cd, fromadd, replyadd, toadd, subject, sendtime, body, mailid, impflg, denno, den_toroku_dt, checkflg, mailfilter, errmsg, importdt FROM MailData WHERE id = @id", Me.Connection)
                cmd.CommandTimeout = Me.CommandTimeout
                cmd.Parameters.AddWithValue("@id", id)
                Return New SqlDataAdapter(cmd).Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
