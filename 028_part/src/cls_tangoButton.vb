' A button standing for one m_tango row, identified by id_, the company code and kbn. Constructing
' it without an id inserts a new row and keeps the generated id. Each click adds one to the row's
' kaisu and stamps koshin_dt. The context menu's delete item removes the row and raises
' DeleteButton so the owner can take the button off its container.
Imports cmn.modMSSSql

Public Class cls_tangoButton
    Inherits GrapeCity.Win.Buttons.GcButton
    Private id_ As String
    Private compcd_ As String
    Private tango_ As String
    Private kbn_ As String = "TAI"

    Public Event DeleteButton(ByVal c As Control)

    Dim cms_strip As New ContextMenuStrip
    Dim del_strip As New ToolStripMenuItem


    Public Sub New(ByVal id As String, ByVal compcd As String, ByVal tango As String, Optional ByVal kbn As String = "TAI")
        id_ = id
        compcd_ = compcd
        Text = tango

        tango_ = tango
        kbn_ = kbn

        AutoSize = True
        AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        MinimumSize = New System.Drawing.Size(0, 30)
        TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UseVisualStyleBackColor = True

        ContextMenuStrip = cms_strip
        cms_strip.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cms_strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {del_strip})

        del_strip.Text = "削除"
        AddHandler del_strip.Click, AddressOf ue_delete

        ' An empty id means the word is new; an existing id skips the insert.
        If id_ = "" Then ue_insert()

    End Sub

    Private Sub ue_insert()
        ' Dim (5) gives six slots, filled in the same order as the six ? placeholders, which are
        ' bound by position.
        Dim sField(5), sValue(5) As String
        Dim sKey As String = ""
        Dim sSql As String = ""

        '動的SQL 生成
        sSql = "Insert Into m_tango(company_cd, tango, kaisu, toroku_dt, koshin_dt, kbn ) values(?, ?, ?, ?, ?, ?); SELECT SCOPE_IDENTITY();"

        sField(0) = "company_cd"
        sValue(0) = compcd_

        sField(1) = "tango"
        sValue(1) = tango_

        sField(2) = "kaisu"
        sValue(2) = "0"

        sField(3) = "toroku_dt"
        sValue(3) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

        sField(4) = "koshin_dt"
        sValue(4) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

        sField(5) = "kbn"
        sValue(5) = kbn_

        Dim bl As Boolean = False

        ' SCOPE_IDENTITY returns the id generated by this insert. It becomes id_ only when the
        ' call reports success; otherwise id_ stays empty.
        bl = ParmExecuteScalar(sSql, sField, sValue, sKey, True)

        If bl = False Then Return

        id_ = sKey

    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        ' The base call raises Click first, so Click handlers run before the count is updated.
        MyBase.OnClick(e)

        ue_update()

    End Sub


    Private Sub ue_update()

        Dim sSql As String = ""

        '動的SQL 生成
        sSql = "update m_tango set kaisu = isnull(kaisu,0)+1, koshin_dt = GetDate() where company_cd = '" & Replace(compcd_, "'", "''") & "' and id =" & Val(id_) & " And kbn = '" & Replace(kbn_, "'", "''") & "'"

        ' Val turns id_ into a number, giving 0 when id_ is empty.
        MySqlUpdate(sSql, True)

    End Sub

    Private Sub ue_delete(ByVal sender As Object, ByVal e As EventArgs)

        Dim sSql As String = ""

        '動的SQL 生成
        sSql = "delete from m_tango where company_cd = '" & Replace(compcd_, "'", "''") & "' and id =" & Val(id_) & " and kbn = '" & Replace(kbn_, "'", "''") & "'"

        MySqlUpdate(sSql, True)

        ' Raised after the delete is issued; the button does not remove itself from its container.
        RaiseEvent DeleteButton(Me)

    End Sub

End Class
