<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_picasa_album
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
        Dim CellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_search = New GrapeCity.Win.Buttons.GcButton()
        Me.cbf_album = New GrapeCity.Win.Containers.GcComboFrame()
        Me.lbl_album = New GrapeCity.Win.Buttons.GcLabel()
        Me.pnl_album = New System.Windows.Forms.Panel()
        Me.AlbumList = New System.Windows.Forms.ListBox()
        Me.cb_search_more = New GrapeCity.Win.Buttons.GcButton()
        Me.DropDownButton1 = New GrapeCity.Win.Common.DropDownButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_cancel = New System.Windows.Forms.Button()
        Me.cb_upd_photo = New System.Windows.Forms.Button()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cbf_album, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cbf_album.ContentPanel.SuspendLayout()
        Me.cbf_album.SuspendLayout()
        Me.pnl_album.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.progressBar, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(568, 557)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'progressBar
        '
        Me.progressBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progressBar.Location = New System.Drawing.Point(3, 471)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(562, 24)
        Me.progressBar.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.cbf_album)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 45)
        Me.Panel1.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Location = New System.Drawing.Point(389, 8)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(155, 35)
        Me.cb_search.TabIndex = 2
        Me.cb_search.Text = "挿入済み画像一覧"
        Me.cb_search.UseVisualStyleBackColor = True
        Me.cb_search.Visible = False
        '
        'cbf_album
        '
        '
        'cbf_album.ContentPanel
        '
        Me.cbf_album.ContentPanel.Controls.Add(Me.lbl_album)
        Me.cbf_album.DropDownControl = Me.pnl_album
        Me.cbf_album.DropDownSettings.AutoSize = True
        Me.cbf_album.Location = New System.Drawing.Point(98, 14)
        Me.cbf_album.Name = "cbf_album"
        Me.cbf_album.SideButtons.AddRange(New GrapeCity.Win.Common.SideButtonBase() {Me.DropDownButton1})
        Me.cbf_album.Size = New System.Drawing.Size(275, 24)
        Me.cbf_album.TabIndex = 1
        '
        'lbl_album
        '
        Me.lbl_album.BackColor = System.Drawing.Color.White
        Me.lbl_album.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_album.Location = New System.Drawing.Point(0, 0)
        Me.lbl_album.Name = "lbl_album"
        Me.lbl_album.Size = New System.Drawing.Size(255, 20)
        Me.lbl_album.TabIndex = 0
        Me.lbl_album.TextVAlign = GrapeCity.Win.Common.TextVAlign.Bottom
        '
        'pnl_album
        '
        Me.pnl_album.Controls.Add(Me.AlbumList)
        Me.pnl_album.Controls.Add(Me.cb_search_more)
        Me.pnl_album.Location = New System.Drawing.Point(0, 0)
        Me.pnl_album.Name = "pnl_album"
        Me.pnl_album.Size = New System.Drawing.Size(274, 237)
        Me.pnl_album.TabIndex = 2
        '
        'AlbumList
        '
        Me.AlbumList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AlbumList.FormattingEnabled = True
        Me.AlbumList.ItemHeight = 16
        Me.AlbumList.Location = New System.Drawing.Point(0, 0)
        Me.AlbumList.Name = "AlbumList"
        Me.AlbumList.Size = New System.Drawing.Size(274, 202)
        Me.AlbumList.TabIndex = 3
        '
        'cb_search_more
        '
        Me.cb_search_more.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cb_search_more.Location = New System.Drawing.Point(0, 202)
        Me.cb_search_more.Name = "cb_search_more"
        Me.cb_search_more.Size = New System.Drawing.Size(274, 35)
        Me.cb_search_more.TabIndex = 0
        Me.cb_search_more.Text = "さらに検索"
        Me.cb_search_more.UseVisualStyleBackColor = True
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "アルバム:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_cancel)
        Me.Panel2.Controls.Add(Me.cb_upd_photo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 501)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(562, 53)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(437, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 8
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_cancel
        '
        Me.cb_cancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cb_cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_cancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_cancel.Location = New System.Drawing.Point(139, 0)
        Me.cb_cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_cancel.Name = "cb_cancel"
        Me.cb_cancel.Size = New System.Drawing.Size(125, 53)
        Me.cb_cancel.TabIndex = 7
        Me.cb_cancel.TabStop = False
        Me.cb_cancel.Text = "キャンセル"
        Me.cb_cancel.UseVisualStyleBackColor = True
        Me.cb_cancel.Visible = False
        '
        'cb_upd_photo
        '
        Me.cb_upd_photo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cb_upd_photo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_upd_photo.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_upd_photo.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_upd_photo.Location = New System.Drawing.Point(0, 0)
        Me.cb_upd_photo.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_upd_photo.Name = "cb_upd_photo"
        Me.cb_upd_photo.Size = New System.Drawing.Size(139, 53)
        Me.cb_upd_photo.TabIndex = 6
        Me.cb_upd_photo.TabStop = False
        Me.cb_upd_photo.Text = "ファイル追加"
        Me.cb_upd_photo.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 54)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(562, 411)
        Me.fp_list.TabIndex = 9
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '列数設定
        Me.fps_list.ColumnCount = 6
        '行数設定
        Me.fps_list.RowCount = 1
        '行ヘッダ非表示
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.AllowNoteEdit = True
        '列ヘッダ
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "rowno"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "picasa"
        '列幅設定
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).Width = 180.0!
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).Width = 120.0!
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).Width = 120.0!
        'ボタンのデザイン
        CellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType1.ShadowSize = 3
        CellType1.Text = "ファイル削除"
        Me.fps_list.Columns.Get(3).CellType = CellType1
        Me.fps_list.Columns.Get(3).Width = 120.0!
        Me.fps_list.Columns.Get(4).CellType = CellType2
        Me.fps_list.Columns.Get(4).Label = "rowno"
        'デフォルト表示
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '行幅設定
        Me.fps_list.RowHeader.Columns.[Default].Resizable = False
        Me.fps_list.Rows.[Default].Height = 135.0!
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'openFileDialog
        '
        Me.openFileDialog.Filter = "JPeg Files|*.jpg"
        Me.openFileDialog.Multiselect = True
        '
        'Frm_picasa_album
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 557)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_picasa_album"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "画像の挿入"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.cbf_album.ContentPanel.ResumeLayout(False)
        CType(Me.cbf_album, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cbf_album.ResumeLayout(False)
        Me.pnl_album.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbf_album As GrapeCity.Win.Containers.GcComboFrame
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Common.DropDownButton
    Friend WithEvents pnl_album As System.Windows.Forms.Panel
    Friend WithEvents cb_search_more As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents lbl_album As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents cb_search As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_upd_photo As System.Windows.Forms.Button
    Friend WithEvents cb_cancel As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents AlbumList As System.Windows.Forms.ListBox
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
End Class
