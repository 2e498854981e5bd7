Partial Class buy_detail
    Inherits GrapeCity.Win.MultiRow.Template

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim CellStyle48 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border48 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle49 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border49 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle50 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border50 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle51 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border51 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle52 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border52 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle53 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border53 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle54 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border54 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle55 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border55 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim Expression2 As GrapeCity.Win.MultiRow.Expression = New GrapeCity.Win.MultiRow.Expression()
        Dim CellStyle56 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border56 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle57 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle58 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle59 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle60 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle61 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle62 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border57 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim MathStatistics3 As GrapeCity.Win.MultiRow.MathStatistics = New GrapeCity.Win.MultiRow.MathStatistics()
        Dim CellStyle63 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border58 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DateYearDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField()
        Dim DateLiteralDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateMonthDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField()
        Dim DateLiteralDisplayField2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateDayDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField()
        Dim DateYearField1 As GrapeCity.Win.MultiRow.InputMan.DateYearField = New GrapeCity.Win.MultiRow.InputMan.DateYearField()
        Dim DateLiteralField1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateMonthField1 As GrapeCity.Win.MultiRow.InputMan.DateMonthField = New GrapeCity.Win.MultiRow.InputMan.DateMonthField()
        Dim DateLiteralField2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateDayField1 As GrapeCity.Win.MultiRow.InputMan.DateDayField = New GrapeCity.Win.MultiRow.InputMan.DateDayField()
        Dim DropDownButton1 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle64 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border59 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField1 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField1 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton2 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle65 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border60 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField2 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField2 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton3 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle66 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border61 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField3 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField3 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton4 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle67 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border62 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField4 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField4 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton5 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle68 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border63 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField5 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField5 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton6 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle69 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border64 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField6 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField6 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton7 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle70 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border65 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField7 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField7 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        Dim DropDownButton8 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle71 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border66 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim NumberSignDisplayField8 As GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberSignDisplayField()
        Dim NumberIntegerPartDisplayField8 As GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField = New GrapeCity.Win.MultiRow.InputMan.NumberIntegerPartDisplayField()
        CellStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border48.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle48.Border = Border48
        CellStyle48.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle48.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle48.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle48.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell15.Style = CellStyle48
        Me.LabelCell15.TabIndex = 59
        Me.LabelCell15.Value = "摘要"
        Me.LabelCell16.Location = New System.Drawing.Point(669, 1)
        Me.LabelCell16.Name = "LabelCell16"
        Me.LabelCell16.Selectable = False
        Me.LabelCell16.Size = New System.Drawing.Size(72, 23)
        CellStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border49.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle49.Border = Border49
        CellStyle49.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle49.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle49.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle49.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell16.Style = CellStyle49
        Me.LabelCell16.TabIndex = 62
        Me.LabelCell16.Value = "単価"
        Me.LabelCell17.Location = New System.Drawing.Point(741, 1)
        Me.LabelCell17.Name = "LabelCell17"
        Me.LabelCell17.Selectable = False
        Me.LabelCell17.Size = New System.Drawing.Size(64, 23)
        CellStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border50.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle50.Border = Border50
        CellStyle50.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle50.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle50.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle50.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell17.Style = CellStyle50
        Me.LabelCell17.TabIndex = 63
        Me.LabelCell17.Value = "数量"
        Me.LabelCell18.Location = New System.Drawing.Point(805, 1)
        Me.LabelCell18.Name = "LabelCell18"
        Me.LabelCell18.Selectable = False
        Me.LabelCell18.Size = New System.Drawing.Size(84, 23)
        CellStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border51.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle51.Border = Border51
        CellStyle51.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle51.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle51.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle51.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell18.Style = CellStyle51
        Me.LabelCell18.TabIndex = 64
        Me.LabelCell18.Value = "金額"
        Me.print_flg.Location = New System.Drawing.Point(889, 116)
        Me.print_flg.Name = "print_flg"
        Me.print_flg.Size = New System.Drawing.Size(93, 23)
        Border52.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle52.Border = Border52
        CellStyle52.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle52.SelectionForeColor = System.Drawing.Color.Black
        Me.print_flg.Style = CellStyle52
        Me.print_flg.TabIndex = 35
        Me.print_flg.Text = "送り状印刷済"
        Me.cb_zip.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_zip.Location = New System.Drawing.Point(361, 70)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(114, 22)
        CellStyle53.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border53.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border53.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border53.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle53.Border = Border53
        CellStyle53.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle53.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle53.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle53.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle53.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_zip.Style = CellStyle53
        Me.cb_zip.TabIndex = 71
        Me.cb_zip.TabStop = False
        Me.cb_zip.UseVisualStyleBackColor = False
        Me.cb_zip.Value = "逆引き検索"
        Me.cb_kibo.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_kibo.Location = New System.Drawing.Point(889, 1)
        Me.cb_kibo.Name = "cb_kibo"
        Me.cb_kibo.Size = New System.Drawing.Size(93, 22)
        CellStyle54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border54.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border54.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border54.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle54.Border = Border54
        CellStyle54.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle54.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle54.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle54.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle54.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_kibo.Style = CellStyle54
        Me.cb_kibo.TabIndex = 72
        Me.cb_kibo.TabStop = False
        Me.cb_kibo.UseVisualStyleBackColor = False
        Me.cb_kibo.Value = "配達希望日"
        Me.cb_kibo.Visible = False
        Me.cb_jikan.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_jikan.Location = New System.Drawing.Point(889, 47)
        Me.cb_jikan.Name = "cb_jikan"
        Me.cb_jikan.Size = New System.Drawing.Size(93, 22)
        CellStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border55.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border55.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border55.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle55.Border = Border55
        CellStyle55.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle55.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle55.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.MiddleCenter
        CellStyle55.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle55.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_jikan.Style = CellStyle55
        Me.cb_jikan.TabIndex = 73
        Me.cb_jikan.TabStop = False
        Me.cb_jikan.UseVisualStyleBackColor = False
        Me.cb_jikan.Value = "配達希望時間"
        Me.cb_jikan.Visible = False
        Expression2.ExpressionString = "syohin_amount1 + syohin_amount2 + syohin_amount3 + soryo"
        Me.total_amount.Calculation = Expression2
        Me.total_amount.Location = New System.Drawing.Point(805, 116)
        Me.total_amount.Name = "total_amount"
        Me.total_amount.Selectable = False
        Me.total_amount.Size = New System.Drawing.Size(84, 23)
        CellStyle56.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Border56.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle56.Border = Border56
        CellStyle56.Format = "N0"
        CellStyle56.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle56.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle56.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.total_amount.Style = CellStyle56
        Me.total_amount.TabIndex = 77
        Me.ColumnFooterSection1.BackColor = System.Drawing.Color.White
        Me.ColumnFooterSection1.Cells.Add(Me.cb_calender)
        Me.ColumnFooterSection1.Cells.Add(Me.cb_yotei)
        Me.ColumnFooterSection1.Cells.Add(Me.cb_yoyaku)
        Me.ColumnFooterSection1.Cells.Add(Me.cb_mail)
        Me.ColumnFooterSection1.Cells.Add(Me.cb_gokeisu)
        Me.ColumnFooterSection1.Cells.Add(Me.LabelCell20)
        Me.ColumnFooterSection1.Cells.Add(Me.sum_total)
        Me.ColumnFooterSection1.Height = 28
        Me.ColumnFooterSection1.Name = "ColumnFooterSection1"
        Me.ColumnFooterSection1.Width = 982
        Me.cb_calender.Location = New System.Drawing.Point(1, 0)
        Me.cb_calender.Name = "cb_calender"
        Me.cb_calender.Size = New System.Drawing.Size(140, 28)
        CellStyle57.BackColor = System.Drawing.SystemColors.Control
        CellStyle57.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle57.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle57.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle57.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_calender.Style = CellStyle57
        Me.cb_calender.TabIndex = 0
        Me.cb_calender.Value = "予定入力"
        Me.cb_yotei.Location = New System.Drawing.Point(141, 0)
        Me.cb_yotei.Name = "cb_yotei"
        Me.cb_yotei.Size = New System.Drawing.Size(140, 28)
        CellStyle58.BackColor = System.Drawing.SystemColors.Control
        CellStyle58.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle58.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle58.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle58.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_yotei.Style = CellStyle58
        Me.cb_yotei.TabIndex = 1
        Me.cb_yotei.Value = "予定日設定"
        Me.cb_yoyaku.Location = New System.Drawing.Point(281, 0)
        Me.cb_yoyaku.Name = "cb_yoyaku"
        Me.cb_yoyaku.Size = New System.Drawing.Size(140, 28)
        CellStyle59.BackColor = System.Drawing.SystemColors.Control
        CellStyle59.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle59.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle59.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle59.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_yoyaku.Style = CellStyle59
        Me.cb_yoyaku.TabIndex = 2
        Me.cb_yoyaku.Value = "予約入力確認"
        Me.cb_mail.Location = New System.Drawing.Point(421, 0)
        Me.cb_mail.Name = "cb_mail"
        Me.cb_mail.Size = New System.Drawing.Size(140, 28)
        CellStyle60.BackColor = System.Drawing.SystemColors.Control
        CellStyle60.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle60.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle60.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle60.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_mail.Style = CellStyle60
        Me.cb_mail.TabIndex = 3
        Me.cb_mail.Value = "メール内容確認"
        Me.cb_gokeisu.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_gokeisu.Location = New System.Drawing.Point(598, 0)
        Me.cb_gokeisu.Name = "cb_gokeisu"
        Me.cb_gokeisu.Size = New System.Drawing.Size(140, 28)
        CellStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CellStyle61.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle61.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle61.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle61.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.cb_gokeisu.Style = CellStyle61
        Me.cb_gokeisu.TabIndex = 4
        Me.cb_gokeisu.UseVisualStyleBackColor = False
        Me.cb_gokeisu.Value = "商品別合計数量"
        Me.LabelCell20.Location = New System.Drawing.Point(738, 0)
        Me.LabelCell20.Name = "LabelCell20"
        Me.LabelCell20.Size = New System.Drawing.Size(80, 28)
        CellStyle62.Border = Border57
        CellStyle62.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        CellStyle62.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle62.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.LabelCell20.Style = CellStyle62
        Me.LabelCell20.TabIndex = 5
        Me.LabelCell20.Value = "総合計："
        MathStatistics3.CellName = "total_amount"
        Me.sum_total.Calculation = MathStatistics3
        Me.sum_total.Location = New System.Drawing.Point(818, 0)
        Me.sum_total.Name = "sum_total"
        Me.sum_total.Size = New System.Drawing.Size(148, 28)
        CellStyle63.Border = Border58
        CellStyle63.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        CellStyle63.Format = "N0"
        CellStyle63.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle63.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.sum_total.Style = CellStyle63
        Me.sum_total.TabIndex = 6
        DateYearDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField1.Text = "/"
        DateMonthDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField2.Text = "/"
        DateDayDisplayField1.ShowLeadingZero = True
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateYearDisplayField1)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateLiteralDisplayField1)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateMonthDisplayField1)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateLiteralDisplayField2)
        Me.haitatsu_kibo_dt.DisplayFields.Add(DateDayDisplayField1)
        Me.haitatsu_kibo_dt.DropDownPicker.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField1.Text = "/"
        DateLiteralField2.Text = "/"
        Me.haitatsu_kibo_dt.Fields.Add(DateYearField1)
        Me.haitatsu_kibo_dt.Fields.Add(DateLiteralField1)
        Me.haitatsu_kibo_dt.Fields.Add(DateMonthField1)
        Me.haitatsu_kibo_dt.Fields.Add(DateLiteralField2)
        Me.haitatsu_kibo_dt.Fields.Add(DateDayField1)
        Me.haitatsu_kibo_dt.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.haitatsu_kibo_dt.Location = New System.Drawing.Point(889, 24)
        Me.haitatsu_kibo_dt.Name = "haitatsu_kibo_dt"
        Me.haitatsu_kibo_dt.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F5, "SetNow"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.haitatsu_kibo_dt.SideButtons.Add(DropDownButton1)
        Me.haitatsu_kibo_dt.Size = New System.Drawing.Size(93, 23)
        Border59.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle64.Border = Border59
        CellStyle64.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle64.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle64.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle64.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.haitatsu_kibo_dt.Style = CellStyle64
        Me.haitatsu_kibo_dt.TabIndex = 28
        NumberIntegerPartDisplayField1.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su.DisplayFields.Add(NumberSignDisplayField1)
        Me.print_su.DisplayFields.Add(NumberIntegerPartDisplayField1)
        Me.print_su.Fields.DecimalPart.MaxDigits = 0
        Me.print_su.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.print_su.Fields.IntegerPart.MaxDigits = 9
        Me.print_su.Fields.IntegerPart.MinDigits = 1
        Me.print_su.HighlightText = True
        Me.print_su.Location = New System.Drawing.Point(558, 116)
        Me.print_su.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.print_su.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.print_su.Name = "print_su"
        Me.print_su.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.print_su.SideButtons.Add(DropDownButton2)
        Me.print_su.Size = New System.Drawing.Size(57, 23)
        Me.print_su.Spin.AllowSpin = False
        Border60.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle65.Border = Border60
        CellStyle65.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle65.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle65.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle65.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.print_su.Style = CellStyle65
        Me.print_su.TabIndex = 33
        Me.print_su.Value = New Decimal(New Integer() {1, 0, 0, 0})
        NumberIntegerPartDisplayField2.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka1.DisplayFields.Add(NumberSignDisplayField2)
        Me.syohin_tanka1.DisplayFields.Add(NumberIntegerPartDisplayField2)
        Me.syohin_tanka1.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_tanka1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka1.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_tanka1.Fields.IntegerPart.MinDigits = 1
        Me.syohin_tanka1.HighlightText = True
        Me.syohin_tanka1.Location = New System.Drawing.Point(669, 24)
        Me.syohin_tanka1.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.syohin_tanka1.MinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.syohin_tanka1.Name = "syohin_tanka1"
        Me.syohin_tanka1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.syohin_tanka1.SideButtons.Add(DropDownButton3)
        Me.syohin_tanka1.Size = New System.Drawing.Size(72, 23)
        Me.syohin_tanka1.Spin.AllowSpin = False
        Border61.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle66.Border = Border61
        CellStyle66.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle66.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle66.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle66.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_tanka1.Style = CellStyle66
        Me.syohin_tanka1.TabIndex = 15
        Me.syohin_tanka1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField3.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka2.DisplayFields.Add(NumberSignDisplayField3)
        Me.syohin_tanka2.DisplayFields.Add(NumberIntegerPartDisplayField3)
        Me.syohin_tanka2.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_tanka2.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka2.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_tanka2.Fields.IntegerPart.MinDigits = 1
        Me.syohin_tanka2.HighlightText = True
        Me.syohin_tanka2.Location = New System.Drawing.Point(669, 47)
        Me.syohin_tanka2.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.syohin_tanka2.MinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.syohin_tanka2.Name = "syohin_tanka2"
        Me.syohin_tanka2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.syohin_tanka2.SideButtons.Add(DropDownButton4)
        Me.syohin_tanka2.Size = New System.Drawing.Size(72, 23)
        Me.syohin_tanka2.Spin.AllowSpin = False
        Border62.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle67.Border = Border62
        CellStyle67.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle67.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle67.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle67.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_tanka2.Style = CellStyle67
        Me.syohin_tanka2.TabIndex = 20
        Me.syohin_tanka2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField4.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka3.DisplayFields.Add(NumberSignDisplayField4)
        Me.syohin_tanka3.DisplayFields.Add(NumberIntegerPartDisplayField4)
        Me.syohin_tanka3.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_tanka3.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_tanka3.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_tanka3.Fields.IntegerPart.MinDigits = 1
        Me.syohin_tanka3.HighlightText = True
        Me.syohin_tanka3.Location = New System.Drawing.Point(669, 70)
        Me.syohin_tanka3.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.syohin_tanka3.MinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.syohin_tanka3.Name = "syohin_tanka3"
        Me.syohin_tanka3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.syohin_tanka3.SideButtons.Add(DropDownButton5)
        Me.syohin_tanka3.Size = New System.Drawing.Size(72, 23)
        Me.syohin_tanka3.Spin.AllowSpin = False
        Border63.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle68.Border = Border63
        CellStyle68.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle68.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle68.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle68.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_tanka3.Style = CellStyle68
        Me.syohin_tanka3.TabIndex = 25
        Me.syohin_tanka3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField5.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su1.DisplayFields.Add(NumberSignDisplayField5)
        Me.syohin_su1.DisplayFields.Add(NumberIntegerPartDisplayField5)
        Me.syohin_su1.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_su1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su1.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_su1.Fields.IntegerPart.MinDigits = 1
        Me.syohin_su1.HighlightText = True
        Me.syohin_su1.Location = New System.Drawing.Point(741, 24)
        Me.syohin_su1.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.syohin_su1.MinValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.syohin_su1.Name = "syohin_su1"
        Me.syohin_su1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.syohin_su1.SideButtons.Add(DropDownButton6)
        Me.syohin_su1.Size = New System.Drawing.Size(64, 23)
        Me.syohin_su1.Spin.AllowSpin = False
        Border64.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle69.Border = Border64
        CellStyle69.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle69.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle69.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle69.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_su1.Style = CellStyle69
        Me.syohin_su1.TabIndex = 16
        Me.syohin_su1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        NumberIntegerPartDisplayField6.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su2.DisplayFields.Add(NumberSignDisplayField6)
        Me.syohin_su2.DisplayFields.Add(NumberIntegerPartDisplayField6)
        Me.syohin_su2.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_su2.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su2.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_su2.Fields.IntegerPart.MinDigits = 1
        Me.syohin_su2.HighlightText = True
        Me.syohin_su2.Location = New System.Drawing.Point(741, 47)
        Me.syohin_su2.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.syohin_su2.MinValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.syohin_su2.Name = "syohin_su2"
        Me.syohin_su2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.syohin_su2.SideButtons.Add(DropDownButton7)
        Me.syohin_su2.Size = New System.Drawing.Size(64, 23)
        Me.syohin_su2.Spin.AllowSpin = False
        Border65.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle70.Border = Border65
        CellStyle70.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle70.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle70.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle70.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_su2.Style = CellStyle70
        Me.syohin_su2.TabIndex = 21
        Me.syohin_su2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField7.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su3.DisplayFields.Add(NumberSignDisplayField7)
        Me.syohin_su3.DisplayFields.Add(NumberIntegerPartDisplayField7)
        Me.syohin_su3.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_su3.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_su3.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_su3.Fields.IntegerPart.MinDigits = 1
        Me.syohin_su3.HighlightText = True
        Me.syohin_su3.Location = New System.Drawing.Point(741, 70)
        Me.syohin_su3.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.syohin_su3.MinValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.syohin_su3.Name = "syohin_su3"
        Me.syohin_su3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
        Me.syohin_su3.SideButtons.Add(DropDownButton8)
        Me.syohin_su3.Size = New System.Drawing.Size(64, 23)
        Me.syohin_su3.Spin.AllowSpin = False
        Border66.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle71.Border = Border66
        CellStyle71.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle71.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle71.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle71.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.syohin_su3.Style = CellStyle71
        Me.syohin_su3.TabIndex = 26
        Me.syohin_su3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        NumberIntegerPartDisplayField8.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount1.DisplayFields.Add(NumberSignDisplayField8)
        Me.syohin_amount1.DisplayFields.Add(NumberIntegerPartDisplayField8)
        Me.syohin_amount1.Fields.DecimalPart.MaxDigits = 0
        Me.syohin_amount1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.syohin_amount1.Fields.IntegerPart.MaxDigits = 9
        Me.syohin_amount1.Fields.IntegerPart.MinDigits = 1
        Me.syohin_amount1.HighlightText = True
        Me.syohin_amount1.Location = New System.Drawing.Point(805, 24)
        Me.syohin_amount1.MaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.syohin_amount1.MinValue = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.syohin_amount1.Name = "syohin_amount1"
        Me.syohin_amount1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Control, "ApplyRecommendedValue")})
    End Sub
End Class
