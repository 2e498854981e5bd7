<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_hatuiku_hikaku
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_now_go = New System.Windows.Forms.Button
        Me.cb_now_pre = New System.Windows.Forms.Button
        Me.dtp_now = New System.Windows.Forms.DateTimePicker
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_1year_go = New System.Windows.Forms.Button
        Me.cb_1year_pre = New System.Windows.Forms.Button
        Me.dtp_1year = New System.Windows.Forms.DateTimePicker
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cb_2year_go = New System.Windows.Forms.Button
        Me.cb_2year_pre = New System.Windows.Forms.Button
        Me.dtp_3year = New System.Windows.Forms.DateTimePicker
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Uc_now_2 = New ElleLix.Uc_gazou
        Me.Uc_now_3 = New ElleLix.Uc_gazou
        Me.Uc_now_1 = New ElleLix.Uc_gazou
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Uc_1year_1 = New ElleLix.Uc_gazou
        Me.Uc_1year_2 = New ElleLix.Uc_gazou
        Me.Uc_1year_3 = New ElleLix.Uc_gazou
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Uc_2year_1 = New ElleLix.Uc_gazou
        Me.Uc_2year_2 = New ElleLix.Uc_gazou
        Me.Uc_2year_3 = New ElleLix.Uc_gazou
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 0, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.347826!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 28.98551!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.347826!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 28.98551!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.347826!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 28.98551!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(794, 528)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_now_go)
        Me.Panel1.Controls.Add(Me.cb_now_pre)
        Me.Panel1.Controls.Add(Me.dtp_now)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(794, 22)
        Me.Panel1.TabIndex = 4
        '
        'cb_now_go
        '
        Me.cb_now_go.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_now_go.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_now_go.Location = New System.Drawing.Point(232, 0)
        Me.cb_now_go.Name = "cb_now_go"
        Me.cb_now_go.Size = New System.Drawing.Size(75, 22)
        Me.cb_now_go.TabIndex = 4
        Me.cb_now_go.Text = ">"
        Me.cb_now_go.UseVisualStyleBackColor = True
        '
        'cb_now_pre
        '
        Me.cb_now_pre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_now_pre.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_now_pre.Location = New System.Drawing.Point(157, 0)
        Me.cb_now_pre.Name = "cb_now_pre"
        Me.cb_now_pre.Size = New System.Drawing.Size(75, 22)
        Me.cb_now_pre.TabIndex = 3
        Me.cb_now_pre.Text = "<"
        Me.cb_now_pre.UseVisualStyleBackColor = True
        '
        'dtp_now
        '
        Me.dtp_now.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_now.Dock = System.Windows.Forms.DockStyle.Left
        Me.dtp_now.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_now.Location = New System.Drawing.Point(0, 0)
        Me.dtp_now.Name = "dtp_now"
        Me.dtp_now.Size = New System.Drawing.Size(157, 23)
        Me.dtp_now.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_1year_go)
        Me.Panel2.Controls.Add(Me.cb_1year_pre)
        Me.Panel2.Controls.Add(Me.dtp_1year)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 175)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(794, 22)
        Me.Panel2.TabIndex = 5
        '
        'cb_1year_go
        '
        Me.cb_1year_go.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_1year_go.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_1year_go.Location = New System.Drawing.Point(232, 0)
        Me.cb_1year_go.Name = "cb_1year_go"
        Me.cb_1year_go.Size = New System.Drawing.Size(75, 22)
        Me.cb_1year_go.TabIndex = 4
        Me.cb_1year_go.Text = ">"
        Me.cb_1year_go.UseVisualStyleBackColor = True
        '
        'cb_1year_pre
        '
        Me.cb_1year_pre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_1year_pre.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_1year_pre.Location = New System.Drawing.Point(157, 0)
        Me.cb_1year_pre.Name = "cb_1year_pre"
        Me.cb_1year_pre.Size = New System.Drawing.Size(75, 22)
        Me.cb_1year_pre.TabIndex = 3
        Me.cb_1year_pre.Text = "<"
        Me.cb_1year_pre.UseVisualStyleBackColor = True
        '
        'dtp_1year
        '
        Me.dtp_1year.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_1year.Dock = System.Windows.Forms.DockStyle.Left
        Me.dtp_1year.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_1year.Location = New System.Drawing.Point(0, 0)
        Me.dtp_1year.Name = "dtp_1year"
        Me.dtp_1year.Size = New System.Drawing.Size(157, 23)
        Me.dtp_1year.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_2year_go)
        Me.Panel3.Controls.Add(Me.cb_2year_pre)
        Me.Panel3.Controls.Add(Me.dtp_3year)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 350)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(794, 22)
        Me.Panel3.TabIndex = 6
        '
        'cb_2year_go
        '
        Me.cb_2year_go.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_2year_go.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_2year_go.Location = New System.Drawing.Point(232, 0)
        Me.cb_2year_go.Name = "cb_2year_go"
        Me.cb_2year_go.Size = New System.Drawing.Size(75, 22)
        Me.cb_2year_go.TabIndex = 4
        Me.cb_2year_go.Text = ">"
        Me.cb_2year_go.UseVisualStyleBackColor = True
        '
        'cb_2year_pre
        '
        Me.cb_2year_pre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_2year_pre.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_2year_pre.Location = New System.Drawing.Point(157, 0)
        Me.cb_2year_pre.Name = "cb_2year_pre"
        Me.cb_2year_pre.Size = New System.Drawing.Size(75, 22)
        Me.cb_2year_pre.TabIndex = 3
        Me.cb_2year_pre.Text = "<"
        Me.cb_2year_pre.UseVisualStyleBackColor = True
        '
        'dtp_3year
        '
        Me.dtp_3year.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_3year.Dock = System.Windows.Forms.DockStyle.Left
        Me.dtp_3year.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_3year.Location = New System.Drawing.Point(0, 0)
        Me.dtp_3year.Name = "dtp_3year"
        Me.dtp_3year.Size = New System.Drawing.Size(157, 23)
        Me.dtp_3year.TabIndex = 5
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.Uc_now_2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Uc_now_3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Uc_now_1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 22)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(794, 153)
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'Uc_now_2
        '
        Me.Uc_now_2.AutoSize = True
        Me.Uc_now_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_now_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_now_2.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_now_2.Location = New System.Drawing.Point(264, 0)
        Me.Uc_now_2.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_now_2.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_now_2.Name = "Uc_now_2"
        Me.Uc_now_2.seq = "2"
        Me.Uc_now_2.Size = New System.Drawing.Size(264, 153)
        Me.Uc_now_2.TabIndex = 2
        '
        'Uc_now_3
        '
        Me.Uc_now_3.AutoSize = True
        Me.Uc_now_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_now_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_now_3.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_now_3.Location = New System.Drawing.Point(528, 0)
        Me.Uc_now_3.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_now_3.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_now_3.Name = "Uc_now_3"
        Me.Uc_now_3.seq = "3"
        Me.Uc_now_3.Size = New System.Drawing.Size(266, 153)
        Me.Uc_now_3.TabIndex = 1
        '
        'Uc_now_1
        '
        Me.Uc_now_1.AutoSize = True
        Me.Uc_now_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_now_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_now_1.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_now_1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_now_1.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_now_1.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_now_1.Name = "Uc_now_1"
        Me.Uc_now_1.seq = "1"
        Me.Uc_now_1.Size = New System.Drawing.Size(264, 153)
        Me.Uc_now_1.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Controls.Add(Me.Uc_1year_1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Uc_1year_2, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Uc_1year_3, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 197)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(794, 153)
        Me.TableLayoutPanel4.TabIndex = 9
        '
        'Uc_1year_1
        '
        Me.Uc_1year_1.AutoSize = True
        Me.Uc_1year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_1year_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_1year_1.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year_1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_1year_1.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_1year_1.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year_1.Name = "Uc_1year_1"
        Me.Uc_1year_1.seq = "4"
        Me.Uc_1year_1.Size = New System.Drawing.Size(264, 153)
        Me.Uc_1year_1.TabIndex = 0
        '
        'Uc_1year_2
        '
        Me.Uc_1year_2.AutoSize = True
        Me.Uc_1year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_1year_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_1year_2.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year_2.Location = New System.Drawing.Point(264, 0)
        Me.Uc_1year_2.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_1year_2.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year_2.Name = "Uc_1year_2"
        Me.Uc_1year_2.seq = "5"
        Me.Uc_1year_2.Size = New System.Drawing.Size(264, 153)
        Me.Uc_1year_2.TabIndex = 1
        '
        'Uc_1year_3
        '
        Me.Uc_1year_3.AutoSize = True
        Me.Uc_1year_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_1year_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_1year_3.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year_3.Location = New System.Drawing.Point(528, 0)
        Me.Uc_1year_3.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_1year_3.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year_3.Name = "Uc_1year_3"
        Me.Uc_1year_3.seq = "6"
        Me.Uc_1year_3.Size = New System.Drawing.Size(266, 153)
        Me.Uc_1year_3.TabIndex = 2
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.Controls.Add(Me.Uc_2year_1, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Uc_2year_2, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Uc_2year_3, 2, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 372)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(794, 156)
        Me.TableLayoutPanel5.TabIndex = 10
        '
        'Uc_2year_1
        '
        Me.Uc_2year_1.AutoSize = True
        Me.Uc_2year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_2year_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_2year_1.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year_1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_2year_1.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_2year_1.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year_1.Name = "Uc_2year_1"
        Me.Uc_2year_1.seq = "7"
        Me.Uc_2year_1.Size = New System.Drawing.Size(264, 156)
        Me.Uc_2year_1.TabIndex = 0
        '
        'Uc_2year_2
        '
        Me.Uc_2year_2.AutoSize = True
        Me.Uc_2year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_2year_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_2year_2.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year_2.Location = New System.Drawing.Point(264, 0)
        Me.Uc_2year_2.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_2year_2.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year_2.Name = "Uc_2year_2"
        Me.Uc_2year_2.seq = "8"
        Me.Uc_2year_2.Size = New System.Drawing.Size(264, 156)
        Me.Uc_2year_2.TabIndex = 1
        '
        'Uc_2year_3
        '
        Me.Uc_2year_3.AutoSize = True
        Me.Uc_2year_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_2year_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_2year_3.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year_3.Location = New System.Drawing.Point(528, 0)
        Me.Uc_2year_3.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_2year_3.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year_3.Name = "Uc_2year_3"
        Me.Uc_2year_3.seq = "9"
        Me.Uc_2year_3.Size = New System.Drawing.Size(266, 156)
        Me.Uc_2year_3.TabIndex = 2
        '
        'uc_hatuiku_hikaku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "uc_hatuiku_hikaku"
        Me.Size = New System.Drawing.Size(794, 528)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_now_go As System.Windows.Forms.Button
    Friend WithEvents cb_now_pre As System.Windows.Forms.Button
    Friend WithEvents dtp_now As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_1year_go As System.Windows.Forms.Button
    Friend WithEvents cb_1year_pre As System.Windows.Forms.Button
    Friend WithEvents dtp_1year As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cb_2year_go As System.Windows.Forms.Button
    Friend WithEvents cb_2year_pre As System.Windows.Forms.Button
    Friend WithEvents dtp_3year As System.Windows.Forms.DateTimePicker
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Uc_now_2 As ElleLix.Uc_gazou
    Friend WithEvents Uc_now_3 As ElleLix.Uc_gazou
    Friend WithEvents Uc_now_1 As ElleLix.Uc_gazou
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Uc_1year_1 As ElleLix.Uc_gazou
    Friend WithEvents Uc_1year_2 As ElleLix.Uc_gazou
    Friend WithEvents Uc_1year_3 As ElleLix.Uc_gazou
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Uc_2year_1 As ElleLix.Uc_gazou
    Friend WithEvents Uc_2year_2 As ElleLix.Uc_gazou
    Friend WithEvents Uc_2year_3 As ElleLix.Uc_gazou

End Class
