<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Mdi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Mdi))
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.郵便番号更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.住所変換補助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.市外市内検索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.届け先印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.バックアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.復元ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.コンバージョンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.受付番号リセットToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.データ圧縮ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.データ再構築ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.Azureプラン変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.注文請求データ削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.一時請求データ削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.操作説明マニュアルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.送り状イメージToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cb_task_update = New GrapeCity.Win.Buttons.GcShapeButton
        Me.cb_task_delete = New GrapeCity.Win.Buttons.GcShapeButton
        Me.cb_task_print = New GrapeCity.Win.Buttons.GcShapeButton
        Me.cb_move_today = New GrapeCity.Win.Buttons.GcShapeButton
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.Uc_calender1 = New Uc_calender
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.GcLabel1 = New GrapeCity.Win.Buttons.GcLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_exit = New GrapeCity.Win.Buttons.GcShapeButton
        Me.cb_web = New GrapeCity.Win.Buttons.GcShapeButton
        Me.cb_takuhai2 = New GrapeCity.Win.Buttons.GcShapeButton
        Me.GcMdiTabControl1 = New GrapeCity.Win.Containers.GcMdiTabControl
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.名寄せツールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcMdiTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem6})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 32)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.郵便番号更新ToolStripMenuItem, Me.住所変換補助ToolStripMenuItem, Me.ToolStripSeparator1, Me.市外市内検索ToolStripMenuItem, Me.ToolStripSeparator2, Me.届け先印刷ToolStripMenuItem, Me.ToolStripMenuItem9, Me.名寄せツールToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(70, 28)
        Me.ToolStripMenuItem1.Text = "ツール"
        '
        '郵便番号更新ToolStripMenuItem
        '
        Me.郵便番号更新ToolStripMenuItem.Name = "郵便番号更新ToolStripMenuItem"
        Me.郵便番号更新ToolStripMenuItem.Size = New System.Drawing.Size(176, 28)
        Me.郵便番号更新ToolStripMenuItem.Text = "郵便番号更新"
        '
        '住所変換補助ToolStripMenuItem
        '
        Me.住所変換補助ToolStripMenuItem.Name = "住所変換補助ToolStripMenuItem"
        Me.住所変換補助ToolStripMenuItem.Size = New System.Drawing.Size(176, 28)
        Me.住所変換補助ToolStripMenuItem.Text = "住所変換補助"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        '
        '市外市内検索ToolStripMenuItem
        '
        Me.市外市内検索ToolStripMenuItem.Name = "市外市内検索ToolStripMenuItem"
        Me.市外市内検索ToolStripMenuItem.Size = New System.Drawing.Size(176, 28)
        Me.市外市内検索ToolStripMenuItem.Text = "市外市内検索"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(173, 6)
        '
        '届け先印刷ToolStripMenuItem
        '
        Me.届け先印刷ToolStripMenuItem.Name = "届け先印刷ToolStripMenuItem"
        Me.届け先印刷ToolStripMenuItem.Size = New System.Drawing.Size(176, 28)
        Me.届け先印刷ToolStripMenuItem.Text = "届け先印刷"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バックアップToolStripMenuItem, Me.ToolStripSeparator3, Me.復元ToolStripMenuItem, Me.ToolStripSeparator4, Me.コンバージョンToolStripMenuItem, Me.ToolStripSeparator6, Me.受付番号リセットToolStripMenuItem, Me.ToolStripMenuItem5, Me.データ圧縮ToolStripMenuItem, Me.データ再構築ToolStripMenuItem, Me.ToolStripMenuItem8, Me.Azureプラン変更ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(54, 28)
        Me.ToolStripMenuItem2.Text = "保守"
        '
        'バックアップToolStripMenuItem
        '
        Me.バックアップToolStripMenuItem.Name = "バックアップToolStripMenuItem"
        Me.バックアップToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.バックアップToolStripMenuItem.Text = "バックアップ"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(205, 6)
        '
        '復元ToolStripMenuItem
        '
        Me.復元ToolStripMenuItem.Name = "復元ToolStripMenuItem"
        Me.復元ToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.復元ToolStripMenuItem.Text = "復元"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(205, 6)
        '
        'コンバージョンToolStripMenuItem
        '
        Me.コンバージョンToolStripMenuItem.Name = "コンバージョンToolStripMenuItem"
        Me.コンバージョンToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.コンバージョンToolStripMenuItem.Text = "コンバージョン"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(205, 6)
        '
        '受付番号リセットToolStripMenuItem
        '
        Me.受付番号リセットToolStripMenuItem.Name = "受付番号リセットToolStripMenuItem"
        Me.受付番号リセットToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.受付番号リセットToolStripMenuItem.Text = "受付番号リセット"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(205, 6)
        '
        'データ圧縮ToolStripMenuItem
        '
        Me.データ圧縮ToolStripMenuItem.Name = "データ圧縮ToolStripMenuItem"
        Me.データ圧縮ToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.データ圧縮ToolStripMenuItem.Text = "データ圧縮"
        '
        'データ再構築ToolStripMenuItem
        '
        Me.データ再構築ToolStripMenuItem.Name = "データ再構築ToolStripMenuItem"
        Me.データ再構築ToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.データ再構築ToolStripMenuItem.Text = "データ再構築"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(205, 6)
        '
        'Azureプラン変更ToolStripMenuItem
        '
        Me.Azureプラン変更ToolStripMenuItem.Name = "Azureプラン変更ToolStripMenuItem"
        Me.Azureプラン変更ToolStripMenuItem.Size = New System.Drawing.Size(208, 28)
        Me.Azureプラン変更ToolStripMenuItem.Text = "Azureプラン変更"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.注文請求データ削除ToolStripMenuItem, Me.ToolStripSeparator5, Me.一時請求データ削除ToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(70, 28)
        Me.ToolStripMenuItem3.Text = "その他"
        '
        '注文請求データ削除ToolStripMenuItem
        '
        Me.注文請求データ削除ToolStripMenuItem.Name = "注文請求データ削除ToolStripMenuItem"
        Me.注文請求データ削除ToolStripMenuItem.Size = New System.Drawing.Size(240, 28)
        Me.注文請求データ削除ToolStripMenuItem.Text = "注文・請求データ削除"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(237, 6)
        '
        '一時請求データ削除ToolStripMenuItem
        '
        Me.一時請求データ削除ToolStripMenuItem.Name = "一時請求データ削除ToolStripMenuItem"
        Me.一時請求データ削除ToolStripMenuItem.Size = New System.Drawing.Size(240, 28)
        Me.一時請求データ削除ToolStripMenuItem.Text = "一時請求データ削除"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(150, 28)
        Me.ToolStripMenuItem4.Text = "電話番号辞書設定"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.操作説明マニュアルToolStripMenuItem, Me.送り状イメージToolStripMenuItem, Me.ToolStripSeparator7, Me.ToolStripMenuItem7, Me.ToolStripSeparator8, Me.バージョン情報AToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(70, 28)
        Me.ToolStripMenuItem6.Text = "ヘルプ"
        '
        '操作説明マニュアルToolStripMenuItem
        '
        Me.操作説明マニュアルToolStripMenuItem.Name = "操作説明マニュアルToolStripMenuItem"
        Me.操作説明マニュアルToolStripMenuItem.Size = New System.Drawing.Size(224, 28)
        Me.操作説明マニュアルToolStripMenuItem.Text = "操作説明マニュアル"
        '
        '送り状イメージToolStripMenuItem
        '
        Me.送り状イメージToolStripMenuItem.Name = "送り状イメージToolStripMenuItem"
        Me.送り状イメージToolStripMenuItem.Size = New System.Drawing.Size(224, 28)
        Me.送り状イメージToolStripMenuItem.Text = "送り状イメージ"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(221, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(224, 28)
        Me.ToolStripMenuItem7.Text = "ライセンス認証..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(221, 6)
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(224, 28)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報..."
        '
        'cb_task_update
        '
        Me.cb_task_update.AutoSize = True
        Me.cb_task_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_task_update.DefaultImage = CType(resources.GetObject("cb_task_update.DefaultImage"), System.Drawing.Image)
        Me.cb_task_update.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_task_update.Location = New System.Drawing.Point(309, 27)
        Me.cb_task_update.Name = "cb_task_update"
        Me.cb_task_update.PressedImage = CType(resources.GetObject("cb_task_update.PressedImage"), System.Drawing.Image)
        Me.cb_task_update.Size = New System.Drawing.Size(70, 25)
        Me.cb_task_update.TabIndex = 21
        Me.cb_task_update.Text = "保存"
        Me.cb_task_update.UseVisualStyleBackColor = True
        '
        'cb_task_delete
        '
        Me.cb_task_delete.AutoSize = True
        Me.cb_task_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_task_delete.DefaultImage = CType(resources.GetObject("cb_task_delete.DefaultImage"), System.Drawing.Image)
        Me.cb_task_delete.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_task_delete.Location = New System.Drawing.Point(233, 27)
        Me.cb_task_delete.Name = "cb_task_delete"
        Me.cb_task_delete.PressedImage = CType(resources.GetObject("cb_task_delete.PressedImage"), System.Drawing.Image)
        Me.cb_task_delete.Size = New System.Drawing.Size(70, 25)
        Me.cb_task_delete.TabIndex = 20
        Me.cb_task_delete.Text = "行削除"
        Me.cb_task_delete.UseVisualStyleBackColor = True
        '
        'cb_task_print
        '
        Me.cb_task_print.AutoSize = True
        Me.cb_task_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_task_print.DefaultImage = CType(resources.GetObject("cb_task_print.DefaultImage"), System.Drawing.Image)
        Me.cb_task_print.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_task_print.Location = New System.Drawing.Point(102, 2)
        Me.cb_task_print.Name = "cb_task_print"
        Me.cb_task_print.PressedImage = CType(resources.GetObject("cb_task_print.PressedImage"), System.Drawing.Image)
        Me.cb_task_print.Size = New System.Drawing.Size(92, 50)
        Me.cb_task_print.TabIndex = 19
        Me.cb_task_print.Text = "　　　今月の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　予定印刷"
        Me.cb_task_print.UseVisualStyleBackColor = True
        '
        'cb_move_today
        '
        Me.cb_move_today.AutoSize = True
        Me.cb_move_today.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_move_today.DefaultImage = CType(resources.GetObject("cb_move_today.DefaultImage"), System.Drawing.Image)
        Me.cb_move_today.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_move_today.Location = New System.Drawing.Point(3, 2)
        Me.cb_move_today.Name = "cb_move_today"
        Me.cb_move_today.PressedImage = CType(resources.GetObject("cb_move_today.PressedImage"), System.Drawing.Image)
        Me.cb_move_today.Size = New System.Drawing.Size(92, 50)
        Me.cb_move_today.TabIndex = 18
        Me.cb_move_today.Text = "　　　今月へ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　移動"
        Me.cb_move_today.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
        Me.fp_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 319)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(379, 320)
        Me.fp_list.TabIndex = 23
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 7
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "日付"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "担当"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "内容"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "完了"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "id"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 23.0!
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2009, 5, 29, 13, 35, 9, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2009, 5, 29, 13, 35, 9, 0)
        Me.fps_list.Columns.Get(0).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(0).Label = "日付"
        Me.fps_list.Columns.Get(0).Width = 78.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "▼"
        Me.fps_list.Columns.Get(1).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 25.0!
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 50
        Me.fps_list.Columns.Get(2).CellType = TextCellType1
        Me.fps_list.Columns.Get(2).Label = "担当"
        Me.fps_list.Columns.Get(2).Width = 59.0!
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType2.MaxLength = 300
        Me.fps_list.Columns.Get(3).CellType = TextCellType2
        Me.fps_list.Columns.Get(3).Label = "内容"
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 257.0!
        Me.fps_list.Columns.Get(4).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(4).Label = "完了"
        Me.fps_list.Columns.Get(4).Width = 40.0!
        Me.fps_list.Columns.Get(5).Label = "id"
        Me.fps_list.Columns.Get(5).Width = 51.0!
        Me.fps_list.Columns.Get(6).Label = "更新FLG"
        Me.fps_list.Columns.Get(6).Width = 72.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Uc_calender1
        '
        Me.Uc_calender1.BackColor = System.Drawing.Color.White
        Me.Uc_calender1.Location = New System.Drawing.Point(9, 9)
        Me.Uc_calender1.Name = "Uc_calender1"
        Me.Uc_calender1.Size = New System.Drawing.Size(367, 213)
        Me.Uc_calender1.TabIndex = 22
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 385.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(623, 32)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(385, 691)
        Me.TableLayoutPanel1.TabIndex = 24
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.fp_list, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.GcLabel1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 228.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(385, 642)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'GcLabel1
        '
        Me.GcLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.GcLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcLabel1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcLabel1.ForeColor = System.Drawing.Color.Black
        Me.GcLabel1.Location = New System.Drawing.Point(3, 0)
        Me.GcLabel1.Name = "GcLabel1"
        Me.GcLabel1.Size = New System.Drawing.Size(379, 32)
        Me.GcLabel1.TabIndex = 24
        Me.GcLabel1.Text = "作業予定"
        Me.GcLabel1.TextEffect = GrapeCity.Win.Common.TextEffect.SunkenShadow
        Me.GcLabel1.TextHAlign = GrapeCity.Win.Common.TextHAlign.Center
        Me.GcLabel1.TextOrientation = GrapeCity.Win.Common.TextOrientation.Horizontal
        Me.GcLabel1.TextVAlign = GrapeCity.Win.Common.TextVAlign.Bottom
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.Uc_calender1)
        Me.Panel5.Controls.Add(Me.ShapeContainer2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 32)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(385, 228)
        Me.Panel5.TabIndex = 25
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(385, 228)
        Me.ShapeContainer2.TabIndex = 26
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.White
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.Color.Black
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Location = New System.Drawing.Point(4, 2)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(374, 223)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.cb_task_update)
        Me.Panel6.Controls.Add(Me.cb_move_today)
        Me.Panel6.Controls.Add(Me.cb_task_print)
        Me.Panel6.Controls.Add(Me.cb_task_delete)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 260)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(385, 56)
        Me.Panel6.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cb_exit)
        Me.Panel1.Controls.Add(Me.cb_web)
        Me.Panel1.Controls.Add(Me.cb_takuhai2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(385, 49)
        Me.Panel1.TabIndex = 3
        '
        'cb_exit
        '
        Me.cb_exit.AutoSize = True
        Me.cb_exit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exit.DefaultImage = CType(resources.GetObject("cb_exit.DefaultImage"), System.Drawing.Image)
        Me.cb_exit.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_exit.ForeColor = System.Drawing.Color.DarkRed
        Me.cb_exit.Location = New System.Drawing.Point(263, 6)
        Me.cb_exit.Name = "cb_exit"
        Me.cb_exit.PressedImage = CType(resources.GetObject("cb_exit.PressedImage"), System.Drawing.Image)
        Me.cb_exit.Size = New System.Drawing.Size(114, 36)
        Me.cb_exit.TabIndex = 13
        Me.cb_exit.Text = "×　終了"
        Me.cb_exit.UseVisualStyleBackColor = True
        '
        'cb_web
        '
        Me.cb_web.AutoSize = True
        Me.cb_web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_web.DefaultImage = CType(resources.GetObject("cb_web.DefaultImage"), System.Drawing.Image)
        Me.cb_web.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_web.Location = New System.Drawing.Point(7, 6)
        Me.cb_web.Name = "cb_web"
        Me.cb_web.PressedImage = CType(resources.GetObject("cb_web.PressedImage"), System.Drawing.Image)
        Me.cb_web.Size = New System.Drawing.Size(114, 36)
        Me.cb_web.TabIndex = 11
        Me.cb_web.Text = "ミライ産直"
        Me.cb_web.UseVisualStyleBackColor = True
        '
        'cb_takuhai2
        '
        Me.cb_takuhai2.AutoSize = True
        Me.cb_takuhai2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_takuhai2.DefaultImage = CType(resources.GetObject("cb_takuhai2.DefaultImage"), System.Drawing.Image)
        Me.cb_takuhai2.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_takuhai2.Location = New System.Drawing.Point(135, 6)
        Me.cb_takuhai2.Name = "cb_takuhai2"
        Me.cb_takuhai2.PressedImage = CType(resources.GetObject("cb_takuhai2.PressedImage"), System.Drawing.Image)
        Me.cb_takuhai2.Size = New System.Drawing.Size(114, 36)
        Me.cb_takuhai2.TabIndex = 12
        Me.cb_takuhai2.Text = "宅配管理"
        Me.cb_takuhai2.UseVisualStyleBackColor = True
        '
        'GcMdiTabControl1
        '
        Me.GcMdiTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.Button
        Me.GcMdiTabControl1.BackColor = System.Drawing.SystemColors.Control
        Me.GcMdiTabControl1.CloseButtonVisibility = GrapeCity.Win.Containers.CloseButtonVisibility.Never
        Me.GcMdiTabControl1.CommandIconList.ShowCloseIcon = False
        Me.GcMdiTabControl1.CommandIconList.ShowMinimizeIcon = False
        Me.GcMdiTabControl1.CommandIconList.ShowRestoreIcon = False
        Me.GcMdiTabControl1.Flat = True
        Me.GcMdiTabControl1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcMdiTabControl1.Location = New System.Drawing.Point(0, 32)
        Me.GcMdiTabControl1.Name = "GcMdiTabControl1"
        Me.GcMdiTabControl1.Size = New System.Drawing.Size(623, 41)
        Me.GcMdiTabControl1.TabIndex = 26
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(173, 6)
        '
        '名寄せツールToolStripMenuItem
        '
        Me.名寄せツールToolStripMenuItem.Name = "名寄せツールToolStripMenuItem"
        Me.名寄せツールToolStripMenuItem.Size = New System.Drawing.Size(176, 28)
        Me.名寄せツールToolStripMenuItem.Text = "名寄せツール"
        '
        'Frm_Mdi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 723)
        Me.Controls.Add(Me.GcMdiTabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Frm_Mdi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "かんたん宅配管理プレミアム"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GcMdiTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 郵便番号更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 住所変換補助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 市外市内検索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 届け先印刷ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 復元ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バックアップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コンバージョンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注文請求データ削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 一時請求データ削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 操作説明マニュアルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 送り状イメージToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 受付番号リセットToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents データ圧縮ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cb_task_update As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_task_delete As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_task_print As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_move_today As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GcLabel1 As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_exit As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_takuhai2 As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GcMdiTabControl1 As GrapeCity.Win.Containers.GcMdiTabControl
    Friend WithEvents cb_web As GrapeCity.Win.Buttons.GcShapeButton
    Public WithEvents Uc_calender1 As Uc_calender
    Friend WithEvents データ再構築ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Azureプラン変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 名寄せツールToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
