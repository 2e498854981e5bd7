''' <summary>
''' Shows and edits the mail settings stored in table m_mail, and sends a test message. On load the
''' form is maximized and ue_query copies the table's columns into the text boxes and the two
''' selection lists. The save button builds an UPDATE from the same controls, so the pairing of
''' controls and columns must match in both methods. The plugin interface reads and writes the
''' shared value in GlovalValiable.ClsGloval.
''' </summary>
Public Class frmmail
    Implements cls.If_plugin

    ''' <summary>
    ''' Makes Enter act like Tab: focus moves to the next tab stop, wrapping at the end, and a text
    ''' box that gains focus has its text selected so typing replaces it.
    ''' </summary>
    Private Sub frmmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim bRtn As Boolean
        Dim sNm As String

        If e.KeyChar = Chr(Keys.Return) Then
            bRtn = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            sNm = Me.ActiveControl.GetType().Name
            If sNm = "TextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    Private Sub frmjunkai_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Maximized

        '初期表示
        ue_query()

    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    '初期表示
    Private Sub ue_query()
        Dim sql As String = ""
        Dim ds As DataSet
        Dim dr As DataRow
        sql = "select * from m_mail"
        ds = New DataSet

        If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        ' If several rows come back, each one overwrites the controls, so the last row's values
        ' remain shown.
        For Each dr In ds.Tables(0).Rows
            txt_smtp.Text = dr("smtpserver").ToString
            txt_acc.Text = dr("smtpuser").ToString
            txt_pwd.Text = dr("smtppass").ToString
            txt_port.Text = dr("smtpport").ToString
            txt_fromadd.Text = dr("fromadd").ToString
            txt_hyoji.Text = dr("fromaddhyoji").ToString
            ' popflg and sslflg hold a list index as text; an empty, non-numeric or out-of-range
            ' value falls back to the first entry.
            Try
                chk_pop.SelectedIndex = CInt(dr("popflg").ToString)
            Catch ex As Exception
                chk_pop.SelectedIndex = 0
            End Try

            Try
                chk_ssl.SelectedIndex = CInt(dr("sslflg").ToString)
            Catch ex As Exception
                chk_ssl.SelectedIndex = 0
            End Try

            txt_popserver.Text = dr("popserver").ToString
            txt_popport.Text = dr("popport").ToString
        Next

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim Sql As String = ""
        Sql = "UPDATE [dbo].[m_mail]"
        ' Single quotes are doubled so each value fits inside an SQL string literal, e.g. O'Neil
        ' becomes O''Neil; with no WHERE clause the statement sets every row of m_mail.
        Sql += "  SET [smtpserver] = '" & Replace(txt_smtp.Text, "'", "''") & "'"
        Sql += "    ,[smtpuser] = '" & Replace(txt_acc.Text, "'", "''") & "'"
        Sql += "    ,[smtppass] = '" & Replace(txt_pwd.Text, "'", "''") & "'"
        Sql += "   ,[smtpport] = '" & Replace(txt_port.Text, "'", "''") & "'"
        Sql += "    ,[fromadd] = '" & Replace(txt_fromadd.Text, "'", "''") & "'"
        Sql += "    ,[fromaddhyoji] = '" & Replace(txt_hyoji.Text, "'", "''") & "'"
        ' The indexes are stored as text, matching how ue_query reads them back with CInt.
        Sql += "    ,[popflg] = '" & chk_pop.SelectedIndex.ToString & "'"
        Sql += "    ,[sslflg] = '" & chk_ssl.SelectedIndex.ToString & "'"
        Sql += "    ,[popserver] = '" & Replace(txt_popserver.Text, "'", "''") & "'"
        Sql += "    ,[popport] = '" & Replace(txt_popport.Text, "'", "''") & "'"
        If cmn.modMSSSql.MySqlUpdate(Sql, True) = False Then
            MessageBox.Show("保存に失敗しました。")
        Else
            cmn.cmnModule.sWaitTime(1000, "保存しました")
        End If


    End Sub

    Private Sub cb_test_Click(sender As System.Object, e As System.EventArgs) Handles cb_test.Click
        Dim sender1 As New Cls_mail

        ' The test message goes to the address currently in txt_fromadd, and the outcome shown
        ' depends only on SendMail's Boolean result.
        If sender1.SendMail(txt_fromadd.Text, "", "設定確認メール", "設定確認のメールです。", "", True, False) = False Then
            MessageBox.Show("送信に失敗しました。")
        Else
            MessageBox.Show("送信しました。")
        End If

    End Sub

    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return GlovalValiable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        GlovalValiable.ClsGloval = val
    End Sub
End Class
