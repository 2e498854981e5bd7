' Shows one product entry: a number label, a checkbox or set-name label that carries the product
' text, and a quantity label, all driven by string properties. Assigning the name, quantity,
' weight or unit stores the value and calls setsyoname, which rebuilds the text from all four
' stored fields, so the order of these assignments does not change the final display. setflg
' switches between the set layout and the normal layout, remembering the table's original column
' count so it can be restored. utiwakeflg set to "1" hides the number label.
Partial Public Class Uc_syobutton
    Inherits UserControl

    '##########################
    '#####メンバー変数
    Private is_syoname_ As String = ""
    Private is_suryo_ As String = ""
    ''' <summary>
    ''' "0" means the normal layout; only the exact string "1" selects the set layout.
    ''' </summary>
    Private is_setflg_ As String = "0"
    Private is_tani_ As String = ""
    Private is_juryo_ As String = ""
    Private is_syono_ As String = "1"
    ''' <summary>
    ''' Only "1" hides the number label; the "0" default leaves it visible.
    ''' </summary>
    Private is_uti_ As String = "0"
    ''' <summary>
    ''' Table column count from before the first switch to the set layout; 0 means it has not been
    ''' captured yet.
    ''' </summary>
    Private ii_colcount_ As Integer = 0

    '#######################
    '####プロパティー
    Public Property syoname() As String
        Get
            syoname = is_syoname_
        End Get
        Set(ByVal Value As String)
            is_syoname_ = Value
            '表示にセット
            setsyoname()
        End Set
    End Property
    Public Property suryo() As String
        Get
            suryo = is_suryo_
        End Get
        Set(ByVal Value As String)
            is_suryo_ = Value
            '表示にセット
            setsyoname()
        End Set
    End Property
    Public Property juryo() As String
        Get
            juryo = is_juryo_
        End Get
        Set(ByVal Value As String)
            is_juryo_ = Value
            '表示にセット
            setsyoname()
        End Set
    End Property
    Public Property tani() As String
        Get
            tani = is_tani_
        End Get
        Set(ByVal Value As String)
            is_tani_ = Value
            '表示にセット
            setsyoname()
        End Set
    End Property
    Public Property setflg() As String
        Get
            setflg = is_setflg_
        End Get
        Set(ByVal Value As String)
            is_setflg_ = Value
            If is_setflg_ = "1" Then
                'セットならばsuryoを非表示にして商品名を表にする
                lbl_suryo.Visible = False
                lbl_setname.Visible = True
                chk_syohin.Visible = False
                ' Captured only once, so a repeated "1" cannot overwrite the original with 2. For
                ' example, a 4-column table is saved as 4, shrunk to 2, and later restored to 4.
                If ii_colcount_ = 0 Then ii_colcount_ = TableLayoutPanel1.ColumnCount
                TableLayoutPanel1.ColumnCount = 2

            Else
                lbl_setname.Visible = False
                chk_syohin.Visible = True
                ' If the set layout was never applied, nothing was saved, so the column count is
                ' left unchanged.
                If ii_colcount_ > 0 Then TableLayoutPanel1.ColumnCount = ii_colcount_
                lbl_suryo.Visible = True

            End If

        End Set
    End Property
    Public Property utiwakeflg() As String
        '内訳ならば番号を非表示にする
        Get
            utiwakeflg = is_uti_
        End Get
        Set(ByVal Value As String)
            is_uti_ = Value
            If is_uti_ = "1" Then
                lbl_no.Visible = False
            Else
                lbl_no.Visible = True
            End If
        End Set
    End Property
    Public Property no() As String
        Get
            no = is_syono_
        End Get
        Set(ByVal Value As String)
            is_syono_ = Value
            lbl_no.Text = is_syono_
        End Set
    End Property

    '###########################
    '　メソッド
    Private Sub setsyoname()
        Dim ls_val As String
        ls_val = is_syoname_
        'tani,juryoが空のときは表示しない
        If is_juryo_ = "" Or is_juryo_ = "0.00" Then
            If is_tani_ = "" Then
            Else
                ls_val = ls_val & "(" & is_tani_ & ")"
            End If
        Else
            ls_val = ls_val & "(" & is_juryo_ & is_tani_ & ")"
        End If
        ' An empty quantity clears the label's text.
        If is_suryo_ = "" Then
            lbl_suryo.Text = ""
        Else
            lbl_suryo.Text = is_suryo_
        End If

        ' Both controls get the same text, so it is already correct whichever one setflg makes
        ' visible.
        chk_syohin.Text = ls_val
        lbl_setname.Text = ls_val
    End Sub

End Class
