<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnUnify = New System.Windows.Forms.Button()
        Me.chb_add2 = New System.Windows.Forms.CheckBox()
        Me.chb_add1 = New System.Windows.Forms.CheckBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.chb_company = New System.Windows.Forms.CheckBox()
        Me.chb_keitai = New System.Windows.Forms.CheckBox()
        Me.chb_tel = New System.Windows.Forms.CheckBox()
        Me.chb_ken = New System.Windows.Forms.CheckBox()
        Me.chb_kana = New System.Windows.Forms.CheckBox()
        Me.chb_simei = New System.Windows.Forms.CheckBox()
        Me.gvUnify = New System.Windows.Forms.DataGridView()
        Me.CB1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.名寄せ先お客様番号 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.お客様番号DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.検索対象外 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DM拒否 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.依頼主注文登録件数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.届け先注文登録件数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.請求先注文登録件数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.お客様名DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.お客様ｶﾅDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.郵便番号DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.県DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.住所1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.住所2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.会社様方DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.電話番号DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FAX番号DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.携帯番号DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.依頼主区分DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.届け先区分DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.請求先区分DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.会社ＣＤDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsdataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_data = New nayose.ds_data()
        Me.CustomerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CustomerTableAdapter = New nayose.ds_dataTableAdapters.CustomerTableAdapter()
        Me.chk_addjoin = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.gvUnify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsdataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gvUnify, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(845, 407)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_addjoin)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnUnify)
        Me.Panel1.Controls.Add(Me.chb_add2)
        Me.Panel1.Controls.Add(Me.chb_add1)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.chb_company)
        Me.Panel1.Controls.Add(Me.chb_keitai)
        Me.Panel1.Controls.Add(Me.chb_tel)
        Me.Panel1.Controls.Add(Me.chb_ken)
        Me.Panel1.Controls.Add(Me.chb_kana)
        Me.Panel1.Controls.Add(Me.chb_simei)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(845, 165)
        Me.Panel1.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(697, 125)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(141, 34)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "チェックOFF"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(548, 125)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 34)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "チェックON"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 131)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(608, 28)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "何件見つかりました。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUnify
        '
        Me.btnUnify.Location = New System.Drawing.Point(697, 89)
        Me.btnUnify.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnUnify.Name = "btnUnify"
        Me.btnUnify.Size = New System.Drawing.Size(141, 34)
        Me.btnUnify.TabIndex = 9
        Me.btnUnify.Text = "削除"
        Me.btnUnify.UseVisualStyleBackColor = True
        '
        'chb_add2
        '
        Me.chb_add2.AutoSize = True
        Me.chb_add2.Location = New System.Drawing.Point(182, 93)
        Me.chb_add2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_add2.Name = "chb_add2"
        Me.chb_add2.Size = New System.Drawing.Size(77, 28)
        Me.chb_add2.TabIndex = 8
        Me.chb_add2.Text = "住所２"
        Me.chb_add2.UseVisualStyleBackColor = True
        '
        'chb_add1
        '
        Me.chb_add1.AutoSize = True
        Me.chb_add1.Location = New System.Drawing.Point(182, 53)
        Me.chb_add1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_add1.Name = "chb_add1"
        Me.chb_add1.Size = New System.Drawing.Size(77, 28)
        Me.chb_add1.TabIndex = 7
        Me.chb_add1.Text = "住所１"
        Me.chb_add1.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(548, 89)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(141, 34)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'chb_company
        '
        Me.chb_company.AutoSize = True
        Me.chb_company.Location = New System.Drawing.Point(36, 93)
        Me.chb_company.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_company.Name = "chb_company"
        Me.chb_company.Size = New System.Drawing.Size(77, 28)
        Me.chb_company.TabIndex = 5
        Me.chb_company.Text = "会社名"
        Me.chb_company.UseVisualStyleBackColor = True
        '
        'chb_keitai
        '
        Me.chb_keitai.AutoSize = True
        Me.chb_keitai.Location = New System.Drawing.Point(346, 53)
        Me.chb_keitai.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_keitai.Name = "chb_keitai"
        Me.chb_keitai.Size = New System.Drawing.Size(93, 28)
        Me.chb_keitai.TabIndex = 4
        Me.chb_keitai.Text = "携帯電話"
        Me.chb_keitai.UseVisualStyleBackColor = True
        '
        'chb_tel
        '
        Me.chb_tel.AutoSize = True
        Me.chb_tel.Location = New System.Drawing.Point(346, 14)
        Me.chb_tel.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_tel.Name = "chb_tel"
        Me.chb_tel.Size = New System.Drawing.Size(93, 28)
        Me.chb_tel.TabIndex = 3
        Me.chb_tel.Text = "電話番号"
        Me.chb_tel.UseVisualStyleBackColor = True
        '
        'chb_ken
        '
        Me.chb_ken.AutoSize = True
        Me.chb_ken.Location = New System.Drawing.Point(182, 14)
        Me.chb_ken.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_ken.Name = "chb_ken"
        Me.chb_ken.Size = New System.Drawing.Size(45, 28)
        Me.chb_ken.TabIndex = 2
        Me.chb_ken.Text = "県"
        Me.chb_ken.UseVisualStyleBackColor = True
        '
        'chb_kana
        '
        Me.chb_kana.AutoSize = True
        Me.chb_kana.Location = New System.Drawing.Point(36, 53)
        Me.chb_kana.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_kana.Name = "chb_kana"
        Me.chb_kana.Size = New System.Drawing.Size(45, 28)
        Me.chb_kana.TabIndex = 1
        Me.chb_kana.Text = "ｶﾅ"
        Me.chb_kana.UseVisualStyleBackColor = True
        '
        'chb_simei
        '
        Me.chb_simei.AutoSize = True
        Me.chb_simei.Location = New System.Drawing.Point(36, 14)
        Me.chb_simei.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chb_simei.Name = "chb_simei"
        Me.chb_simei.Size = New System.Drawing.Size(61, 28)
        Me.chb_simei.TabIndex = 0
        Me.chb_simei.Text = "氏名"
        Me.chb_simei.UseVisualStyleBackColor = True
        '
        'gvUnify
        '
        Me.gvUnify.AllowUserToAddRows = False
        Me.gvUnify.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.gvUnify.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvUnify.AutoGenerateColumns = False
        Me.gvUnify.ColumnHeadersHeight = 30
        Me.gvUnify.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CB1, Me.名寄せ先お客様番号, Me.お客様番号DataGridViewTextBoxColumn, Me.検索対象外, Me.DM拒否, Me.依頼主注文登録件数, Me.届け先注文登録件数, Me.請求先注文登録件数, Me.お客様名DataGridViewTextBoxColumn, Me.お客様ｶﾅDataGridViewTextBoxColumn, Me.郵便番号DataGridViewTextBoxColumn, Me.県DataGridViewTextBoxColumn, Me.住所1DataGridViewTextBoxColumn, Me.住所2DataGridViewTextBoxColumn, Me.会社様方DataGridViewTextBoxColumn, Me.電話番号DataGridViewTextBoxColumn, Me.FAX番号DataGridViewTextBoxColumn, Me.携帯番号DataGridViewTextBoxColumn, Me.依頼主区分DataGridViewTextBoxColumn, Me.届け先区分DataGridViewTextBoxColumn, Me.請求先区分DataGridViewTextBoxColumn, Me.会社ＣＤDataGridViewTextBoxColumn})
        Me.gvUnify.DataMember = "Customer"
        Me.gvUnify.DataSource = Me.DsdataBindingSource
        Me.gvUnify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvUnify.Location = New System.Drawing.Point(2, 168)
        Me.gvUnify.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.gvUnify.Name = "gvUnify"
        Me.gvUnify.RowTemplate.Height = 21
        Me.gvUnify.Size = New System.Drawing.Size(841, 236)
        Me.gvUnify.TabIndex = 1
        '
        'CB1
        '
        Me.CB1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CB1.HeaderText = "選択"
        Me.CB1.Name = "CB1"
        Me.CB1.Width = 48
        '
        '名寄せ先お客様番号
        '
        Me.名寄せ先お客様番号.DataPropertyName = "名寄せ先お客様番号"
        Me.名寄せ先お客様番号.HeaderText = "名寄せ先お客様番号"
        Me.名寄せ先お客様番号.MaxInputLength = 10
        Me.名寄せ先お客様番号.Name = "名寄せ先お客様番号"
        Me.名寄せ先お客様番号.Width = 179
        '
        'お客様番号DataGridViewTextBoxColumn
        '
        Me.お客様番号DataGridViewTextBoxColumn.DataPropertyName = "お客様番号"
        Me.お客様番号DataGridViewTextBoxColumn.HeaderText = "お客様番号"
        Me.お客様番号DataGridViewTextBoxColumn.Name = "お客様番号DataGridViewTextBoxColumn"
        Me.お客様番号DataGridViewTextBoxColumn.ReadOnly = True
        Me.お客様番号DataGridViewTextBoxColumn.Width = 132
        '
        '検索対象外
        '
        Me.検索対象外.DataPropertyName = "検索対象外"
        Me.検索対象外.FalseValue = "0"
        Me.検索対象外.HeaderText = "検索対象外"
        Me.検索対象外.Name = "検索対象外"
        Me.検索対象外.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.検索対象外.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.検索対象外.TrueValue = "1"
        '
        'DM拒否
        '
        Me.DM拒否.DataPropertyName = "DM拒否"
        Me.DM拒否.FalseValue = "0"
        Me.DM拒否.HeaderText = "DM拒否"
        Me.DM拒否.Name = "DM拒否"
        Me.DM拒否.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DM拒否.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DM拒否.TrueValue = "1"
        '
        '依頼主注文登録件数
        '
        Me.依頼主注文登録件数.DataPropertyName = "依頼主注文登録件数"
        Me.依頼主注文登録件数.HeaderText = "依頼主注文登録件数"
        Me.依頼主注文登録件数.Name = "依頼主注文登録件数"
        Me.依頼主注文登録件数.ReadOnly = True
        '
        '届け先注文登録件数
        '
        Me.届け先注文登録件数.DataPropertyName = "届け先注文登録件数"
        Me.届け先注文登録件数.HeaderText = "届け先注文登録件数"
        Me.届け先注文登録件数.Name = "届け先注文登録件数"
        Me.届け先注文登録件数.ReadOnly = True
        '
        '請求先注文登録件数
        '
        Me.請求先注文登録件数.DataPropertyName = "請求先注文登録件数"
        Me.請求先注文登録件数.HeaderText = "請求先注文登録件数"
        Me.請求先注文登録件数.Name = "請求先注文登録件数"
        Me.請求先注文登録件数.ReadOnly = True
        '
        'お客様名DataGridViewTextBoxColumn
        '
        Me.お客様名DataGridViewTextBoxColumn.DataPropertyName = "お客様名"
        Me.お客様名DataGridViewTextBoxColumn.HeaderText = "お客様名"
        Me.お客様名DataGridViewTextBoxColumn.Name = "お客様名DataGridViewTextBoxColumn"
        Me.お客様名DataGridViewTextBoxColumn.ReadOnly = True
        Me.お客様名DataGridViewTextBoxColumn.Width = 113
        '
        'お客様ｶﾅDataGridViewTextBoxColumn
        '
        Me.お客様ｶﾅDataGridViewTextBoxColumn.DataPropertyName = "お客様ｶﾅ"
        Me.お客様ｶﾅDataGridViewTextBoxColumn.HeaderText = "お客様ｶﾅ"
        Me.お客様ｶﾅDataGridViewTextBoxColumn.Name = "お客様ｶﾅDataGridViewTextBoxColumn"
        Me.お客様ｶﾅDataGridViewTextBoxColumn.ReadOnly = True
        Me.お客様ｶﾅDataGridViewTextBoxColumn.Width = 114
        '
        '郵便番号DataGridViewTextBoxColumn
        '
        Me.郵便番号DataGridViewTextBoxColumn.DataPropertyName = "郵便番号"
        Me.郵便番号DataGridViewTextBoxColumn.HeaderText = "郵便番号"
        Me.郵便番号DataGridViewTextBoxColumn.Name = "郵便番号DataGridViewTextBoxColumn"
        Me.郵便番号DataGridViewTextBoxColumn.ReadOnly = True
        Me.郵便番号DataGridViewTextBoxColumn.Width = 113
        '
        '県DataGridViewTextBoxColumn
        '
        Me.県DataGridViewTextBoxColumn.DataPropertyName = "県"
        Me.県DataGridViewTextBoxColumn.HeaderText = "県"
        Me.県DataGridViewTextBoxColumn.Name = "県DataGridViewTextBoxColumn"
        Me.県DataGridViewTextBoxColumn.ReadOnly = True
        Me.県DataGridViewTextBoxColumn.Width = 56
        '
        '住所1DataGridViewTextBoxColumn
        '
        Me.住所1DataGridViewTextBoxColumn.DataPropertyName = "住所1"
        Me.住所1DataGridViewTextBoxColumn.HeaderText = "住所1"
        Me.住所1DataGridViewTextBoxColumn.Name = "住所1DataGridViewTextBoxColumn"
        Me.住所1DataGridViewTextBoxColumn.ReadOnly = True
        Me.住所1DataGridViewTextBoxColumn.Width = 87
        '
        '住所2DataGridViewTextBoxColumn
        '
        Me.住所2DataGridViewTextBoxColumn.DataPropertyName = "住所2"
        Me.住所2DataGridViewTextBoxColumn.HeaderText = "住所2"
        Me.住所2DataGridViewTextBoxColumn.Name = "住所2DataGridViewTextBoxColumn"
        Me.住所2DataGridViewTextBoxColumn.ReadOnly = True
        Me.住所2DataGridViewTextBoxColumn.Width = 87
        '
        '会社様方DataGridViewTextBoxColumn
        '
        Me.会社様方DataGridViewTextBoxColumn.DataPropertyName = "会社様方"
        Me.会社様方DataGridViewTextBoxColumn.HeaderText = "会社様方"
        Me.会社様方DataGridViewTextBoxColumn.Name = "会社様方DataGridViewTextBoxColumn"
        Me.会社様方DataGridViewTextBoxColumn.ReadOnly = True
        Me.会社様方DataGridViewTextBoxColumn.Width = 113
        '
        '電話番号DataGridViewTextBoxColumn
        '
        Me.電話番号DataGridViewTextBoxColumn.DataPropertyName = "電話番号"
        Me.電話番号DataGridViewTextBoxColumn.HeaderText = "電話番号"
        Me.電話番号DataGridViewTextBoxColumn.Name = "電話番号DataGridViewTextBoxColumn"
        Me.電話番号DataGridViewTextBoxColumn.ReadOnly = True
        Me.電話番号DataGridViewTextBoxColumn.Width = 113
        '
        'FAX番号DataGridViewTextBoxColumn
        '
        Me.FAX番号DataGridViewTextBoxColumn.DataPropertyName = "FAX番号"
        Me.FAX番号DataGridViewTextBoxColumn.HeaderText = "FAX番号"
        Me.FAX番号DataGridViewTextBoxColumn.Name = "FAX番号DataGridViewTextBoxColumn"
        Me.FAX番号DataGridViewTextBoxColumn.ReadOnly = True
        Me.FAX番号DataGridViewTextBoxColumn.Width = 111
        '
        '携帯番号DataGridViewTextBoxColumn
        '
        Me.携帯番号DataGridViewTextBoxColumn.DataPropertyName = "携帯番号"
        Me.携帯番号DataGridViewTextBoxColumn.HeaderText = "携帯番号"
        Me.携帯番号DataGridViewTextBoxColumn.Name = "携帯番号DataGridViewTextBoxColumn"
        Me.携帯番号DataGridViewTextBoxColumn.ReadOnly = True
        Me.携帯番号DataGridViewTextBoxColumn.Width = 113
        '
        '依頼主区分DataGridViewTextBoxColumn
        '
        Me.依頼主区分DataGridViewTextBoxColumn.DataPropertyName = "依頼主区分"
        Me.依頼主区分DataGridViewTextBoxColumn.FalseValue = "0"
        Me.依頼主区分DataGridViewTextBoxColumn.HeaderText = "依頼主"
        Me.依頼主区分DataGridViewTextBoxColumn.Name = "依頼主区分DataGridViewTextBoxColumn"
        Me.依頼主区分DataGridViewTextBoxColumn.ReadOnly = True
        Me.依頼主区分DataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.依頼主区分DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.依頼主区分DataGridViewTextBoxColumn.TrueValue = "1"
        Me.依頼主区分DataGridViewTextBoxColumn.Width = 94
        '
        '届け先区分DataGridViewTextBoxColumn
        '
        Me.届け先区分DataGridViewTextBoxColumn.DataPropertyName = "届け先区分"
        Me.届け先区分DataGridViewTextBoxColumn.FalseValue = "0"
        Me.届け先区分DataGridViewTextBoxColumn.HeaderText = "届け先"
        Me.届け先区分DataGridViewTextBoxColumn.Name = "届け先区分DataGridViewTextBoxColumn"
        Me.届け先区分DataGridViewTextBoxColumn.ReadOnly = True
        Me.届け先区分DataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.届け先区分DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.届け先区分DataGridViewTextBoxColumn.TrueValue = "1"
        Me.届け先区分DataGridViewTextBoxColumn.Width = 94
        '
        '請求先区分DataGridViewTextBoxColumn
        '
        Me.請求先区分DataGridViewTextBoxColumn.DataPropertyName = "請求先区分"
        Me.請求先区分DataGridViewTextBoxColumn.FalseValue = "0"
        Me.請求先区分DataGridViewTextBoxColumn.HeaderText = "請求先"
        Me.請求先区分DataGridViewTextBoxColumn.Name = "請求先区分DataGridViewTextBoxColumn"
        Me.請求先区分DataGridViewTextBoxColumn.ReadOnly = True
        Me.請求先区分DataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.請求先区分DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.請求先区分DataGridViewTextBoxColumn.TrueValue = "1"
        Me.請求先区分DataGridViewTextBoxColumn.Width = 94
        '
        '会社ＣＤDataGridViewTextBoxColumn
        '
        Me.会社ＣＤDataGridViewTextBoxColumn.DataPropertyName = "会社ＣＤ"
        Me.会社ＣＤDataGridViewTextBoxColumn.HeaderText = "会社ＣＤ"
        Me.会社ＣＤDataGridViewTextBoxColumn.Name = "会社ＣＤDataGridViewTextBoxColumn"
        Me.会社ＣＤDataGridViewTextBoxColumn.ReadOnly = True
        Me.会社ＣＤDataGridViewTextBoxColumn.Width = 113
        '
        'DsdataBindingSource
        '
        Me.DsdataBindingSource.DataSource = Me.Ds_data
        Me.DsdataBindingSource.Position = 0
        '
        'Ds_data
        '
        Me.Ds_data.DataSetName = "ds_data"
        Me.Ds_data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CustomerBindingSource
        '
        Me.CustomerBindingSource.DataMember = "Customer"
        Me.CustomerBindingSource.DataSource = Me.Ds_data
        '
        'CustomerTableAdapter
        '
        Me.CustomerTableAdapter.ClearBeforeFill = True
        '
        'chk_addjoin
        '
        Me.chk_addjoin.AutoSize = True
        Me.chk_addjoin.Location = New System.Drawing.Point(346, 93)
        Me.chk_addjoin.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.chk_addjoin.Name = "chk_addjoin"
        Me.chk_addjoin.Size = New System.Drawing.Size(189, 28)
        Me.chk_addjoin.TabIndex = 13
        Me.chk_addjoin.Text = "住所１と２を合わせる"
        Me.chk_addjoin.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 407)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "Form2"
        Me.Text = "簡易名寄せツール"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gvUnify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsdataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chb_keitai As System.Windows.Forms.CheckBox
    Friend WithEvents chb_tel As System.Windows.Forms.CheckBox
    Friend WithEvents chb_ken As System.Windows.Forms.CheckBox
    Friend WithEvents chb_kana As System.Windows.Forms.CheckBox
    Friend WithEvents chb_simei As System.Windows.Forms.CheckBox
    Friend WithEvents gvUnify As System.Windows.Forms.DataGridView
    Friend WithEvents chb_company As System.Windows.Forms.CheckBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chb_add2 As System.Windows.Forms.CheckBox
    Friend WithEvents chb_add1 As System.Windows.Forms.CheckBox
    Friend WithEvents Ds_data As nayose.ds_data
    Friend WithEvents CustomerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CustomerTableAdapter As nayose.ds_dataTableAdapters.CustomerTableAdapter
    Friend WithEvents DsdataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents btnUnify As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CB1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 名寄せ先お客様番号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents お客様番号DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 検索対象外 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DM拒否 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 依頼主注文登録件数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 届け先注文登録件数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 請求先注文登録件数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents お客様名DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents お客様ｶﾅDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 郵便番号DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 県DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 住所1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 住所2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 会社様方DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 電話番号DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FAX番号DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 携帯番号DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 依頼主区分DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 届け先区分DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 請求先区分DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 会社ＣＤDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chk_addjoin As System.Windows.Forms.CheckBox
End Class
