<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.ComponentModel.ToolboxItem(True)> _
Partial Public Class mu_meisai
    Inherits GrapeCity.Win.MultiRow.Template

    'Template overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle3 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mu_meisai))
        Dim CellStyle8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle9 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton1 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton2 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton3 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton4 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton5 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton6 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim DropDownButton7 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border1 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle26 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border8 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle27 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border9 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Me.ColumnHeaderSection1 = New GrapeCity.Win.MultiRow.ColumnHeaderSection()
        Me.itemname = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.yokoiti = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.tateiti = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.haba = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.takasa = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.CornerHeaderCell1 = New GrapeCity.Win.MultiRow.CornerHeaderCell()
        Me.fontsize = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.HeaderCell1 = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.HeaderCell2 = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.HeaderCell3 = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.RowHeaderCell1 = New GrapeCity.Win.MultiRow.RowHeaderCell()
        Me.x = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.y = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.wid = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.heig = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.mojisize = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.prtno = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.moji = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.x1 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.y1 = New GrapeCity.Win.MultiRow.InputMan.GcNumberCell(False)
        Me.syurui = New GrapeCity.Win.MultiRow.ComboBoxCell()
        Me.ButtonCell1 = New GrapeCity.Win.MultiRow.ButtonCell()
        '
        'Row
        '
        Me.Row.Cells.Add(Me.syurui)
        Me.Row.Cells.Add(Me.RowHeaderCell1)
        Me.Row.Cells.Add(Me.x)
        Me.Row.Cells.Add(Me.y)
        Me.Row.Cells.Add(Me.wid)
        Me.Row.Cells.Add(Me.heig)
        Me.Row.Cells.Add(Me.mojisize)
        Me.Row.Cells.Add(Me.prtno)
        Me.Row.Cells.Add(Me.moji)
        Me.Row.Cells.Add(Me.x1)
        Me.Row.Cells.Add(Me.y1)
        Me.Row.Cells.Add(Me.ButtonCell1)
        Me.Row.Height = 42
        Me.Row.Width = 546
        '
        'ColumnHeaderSection1
        '
        Me.ColumnHeaderSection1.Cells.Add(Me.itemname)
        Me.ColumnHeaderSection1.Cells.Add(Me.yokoiti)
        Me.ColumnHeaderSection1.Cells.Add(Me.tateiti)
        Me.ColumnHeaderSection1.Cells.Add(Me.haba)
        Me.ColumnHeaderSection1.Cells.Add(Me.takasa)
        Me.ColumnHeaderSection1.Cells.Add(Me.CornerHeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.fontsize)
        Me.ColumnHeaderSection1.Cells.Add(Me.HeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.HeaderCell2)
        Me.ColumnHeaderSection1.Cells.Add(Me.HeaderCell3)
        Me.ColumnHeaderSection1.Height = 42
        Me.ColumnHeaderSection1.Name = "ColumnHeaderSection1"
        Me.ColumnHeaderSection1.Width = 546
        '
        'itemname
        '
        Me.itemname.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.itemname.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.itemname.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.itemname.Location = New System.Drawing.Point(36, 0)
        Me.itemname.Name = "itemname"
        Me.itemname.Size = New System.Drawing.Size(197, 21)
        CellStyle1.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.itemname.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle1})
        Me.itemname.TabIndex = 0
        Me.itemname.Value = "項目名"
        '
        'yokoiti
        '
        Me.yokoiti.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.yokoiti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.yokoiti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yokoiti.Location = New System.Drawing.Point(233, 0)
        Me.yokoiti.Name = "yokoiti"
        Me.yokoiti.Size = New System.Drawing.Size(60, 21)
        CellStyle2.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.yokoiti.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle2})
        Me.yokoiti.TabIndex = 1
        Me.yokoiti.Value = "横位置"
        '
        'tateiti
        '
        Me.tateiti.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.tateiti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.tateiti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tateiti.Location = New System.Drawing.Point(293, 0)
        Me.tateiti.Name = "tateiti"
        Me.tateiti.Size = New System.Drawing.Size(60, 21)
        CellStyle3.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.tateiti.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle3})
        Me.tateiti.TabIndex = 2
        Me.tateiti.Value = "縦位置"
        '
        'haba
        '
        Me.haba.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.haba.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.haba.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.haba.Location = New System.Drawing.Point(353, 0)
        Me.haba.Name = "haba"
        Me.haba.Size = New System.Drawing.Size(60, 21)
        CellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.haba.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle4})
        Me.haba.TabIndex = 3
        Me.haba.Value = "幅"
        '
        'takasa
        '
        Me.takasa.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.takasa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.takasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.takasa.Location = New System.Drawing.Point(413, 0)
        Me.takasa.Name = "takasa"
        Me.takasa.Size = New System.Drawing.Size(60, 21)
        CellStyle6.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.takasa.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle6})
        Me.takasa.TabIndex = 4
        Me.takasa.Value = "高さ"
        '
        'CornerHeaderCell1
        '
        Me.CornerHeaderCell1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.CornerHeaderCell1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.CornerHeaderCell1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CornerHeaderCell1.Location = New System.Drawing.Point(2, 1)
        Me.CornerHeaderCell1.Name = "CornerHeaderCell1"
        Me.CornerHeaderCell1.Size = New System.Drawing.Size(34, 41)
        CellStyle5.BackColor = System.Drawing.Color.White
        CellStyle5.Image = CType(resources.GetObject("CellStyle14.Image"), System.Drawing.Image)
        CellStyle5.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.BottomRight
        CellStyle5.MouseOverBackColor = System.Drawing.Color.White
        CellStyle5.SelectionBackColor = System.Drawing.Color.White
        CellStyle5.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.CornerHeaderCell1.Style = CellStyle5
        Me.CornerHeaderCell1.TabIndex = 5
        '
        'fontsize
        '
        Me.fontsize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.fontsize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.fontsize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fontsize.Location = New System.Drawing.Point(473, 0)
        Me.fontsize.Name = "fontsize"
        Me.fontsize.Size = New System.Drawing.Size(73, 21)
        CellStyle8.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.fontsize.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle8})
        Me.fontsize.TabIndex = 6
        Me.fontsize.Value = "フォントサイズ"
        '
        'HeaderCell1
        '
        Me.HeaderCell1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.HeaderCell1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.HeaderCell1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HeaderCell1.Location = New System.Drawing.Point(36, 21)
        Me.HeaderCell1.Name = "HeaderCell1"
        Me.HeaderCell1.Size = New System.Drawing.Size(257, 21)
        CellStyle11.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.HeaderCell1.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle11})
        Me.HeaderCell1.TabIndex = 7
        Me.HeaderCell1.Value = "出力文字"
        '
        'HeaderCell2
        '
        Me.HeaderCell2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.HeaderCell2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.HeaderCell2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HeaderCell2.Location = New System.Drawing.Point(293, 21)
        Me.HeaderCell2.Name = "HeaderCell2"
        Me.HeaderCell2.Size = New System.Drawing.Size(72, 21)
        CellStyle9.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.HeaderCell2.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle9})
        Me.HeaderCell2.TabIndex = 8
        Me.HeaderCell2.Value = "横位置終点"
        '
        'HeaderCell3
        '
        Me.HeaderCell3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.HeaderCell3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.HeaderCell3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HeaderCell3.Location = New System.Drawing.Point(365, 21)
        Me.HeaderCell3.Name = "HeaderCell3"
        Me.HeaderCell3.Size = New System.Drawing.Size(72, 21)
        CellStyle10.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.HeaderCell3.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("headerCell"), CellStyle10})
        Me.HeaderCell3.TabIndex = 9
        Me.HeaderCell3.Value = "縦位置終点"
        '
        'RowHeaderCell1
        '
        Me.RowHeaderCell1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.RowHeaderCell1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.RowHeaderCell1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RowHeaderCell1.Location = New System.Drawing.Point(2, 1)
        Me.RowHeaderCell1.Name = "RowHeaderCell1"
        Me.RowHeaderCell1.Size = New System.Drawing.Size(34, 42)
        Me.RowHeaderCell1.TabIndex = 1
        Me.RowHeaderCell1.ValueFormat = "%1%"
        '
        'x
        '
        Me.x.Fields.DecimalPart.MaxDigits = 2
        Me.x.Fields.DecimalPart.MinDigits = 2
        Me.x.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.x.Fields.IntegerPart.MaxDigits = 9
        Me.x.HighlightText = True
        Me.x.Location = New System.Drawing.Point(233, 1)
        Me.x.Name = "x"
        Me.x.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.x.SideButtons.Add(DropDownButton1)
        Me.x.Size = New System.Drawing.Size(60, 21)
        CellStyle14.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.x.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle14})
        Me.x.TabIndex = 1
        '
        'y
        '
        Me.y.Fields.DecimalPart.MaxDigits = 2
        Me.y.Fields.DecimalPart.MinDigits = 2
        Me.y.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.y.Fields.IntegerPart.MaxDigits = 9
        Me.y.HighlightText = True
        Me.y.Location = New System.Drawing.Point(293, 1)
        Me.y.Name = "y"
        Me.y.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.y.SideButtons.Add(DropDownButton2)
        Me.y.Size = New System.Drawing.Size(60, 21)
        CellStyle13.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.y.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle13})
        Me.y.TabIndex = 2
        '
        'wid
        '
        Me.wid.Fields.DecimalPart.MaxDigits = 2
        Me.wid.Fields.DecimalPart.MinDigits = 2
        Me.wid.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.wid.Fields.IntegerPart.MaxDigits = 9
        Me.wid.HighlightText = True
        Me.wid.Location = New System.Drawing.Point(353, 1)
        Me.wid.Name = "wid"
        Me.wid.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.wid.SideButtons.Add(DropDownButton3)
        Me.wid.Size = New System.Drawing.Size(60, 21)
        CellStyle7.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.wid.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle7})
        Me.wid.TabIndex = 3
        '
        'heig
        '
        Me.heig.Fields.DecimalPart.MaxDigits = 2
        Me.heig.Fields.DecimalPart.MinDigits = 2
        Me.heig.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.heig.Fields.IntegerPart.MaxDigits = 9
        Me.heig.HighlightText = True
        Me.heig.Location = New System.Drawing.Point(413, 1)
        Me.heig.Name = "heig"
        Me.heig.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.heig.SideButtons.Add(DropDownButton4)
        Me.heig.Size = New System.Drawing.Size(60, 21)
        CellStyle20.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.heig.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle20})
        Me.heig.TabIndex = 4
        '
        'mojisize
        '
        Me.mojisize.Fields.IntegerPart.MinDigits = 1
        Me.mojisize.HighlightText = True
        Me.mojisize.Location = New System.Drawing.Point(473, 1)
        Me.mojisize.Name = "mojisize"
        Me.mojisize.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.mojisize.SideButtons.Add(DropDownButton5)
        Me.mojisize.Size = New System.Drawing.Size(73, 21)
        CellStyle18.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.mojisize.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle18})
        Me.mojisize.TabIndex = 5
        '
        'prtno
        '
        Me.prtno.Location = New System.Drawing.Point(586, 1)
        Me.prtno.Name = "prtno"
        Me.prtno.Size = New System.Drawing.Size(30, 21)
        Me.prtno.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell")
        Me.prtno.TabIndex = 6
        Me.prtno.Visible = False
        '
        'moji
        '
        Me.moji.HighlightText = True
        Me.moji.Location = New System.Drawing.Point(36, 22)
        Me.moji.Name = "moji"
        Me.moji.Size = New System.Drawing.Size(257, 21)
        CellStyle16.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle16.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.moji.Style = CellStyle16
        Me.moji.TabIndex = 6
        '
        'x1
        '
        Me.x1.Fields.DecimalPart.MaxDigits = 2
        Me.x1.Fields.DecimalPart.MinDigits = 2
        Me.x1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.x1.Fields.IntegerPart.MaxDigits = 9
        Me.x1.HighlightText = True
        Me.x1.Location = New System.Drawing.Point(293, 22)
        Me.x1.Name = "x1"
        Me.x1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.x1.SideButtons.Add(DropDownButton6)
        Me.x1.Size = New System.Drawing.Size(72, 21)
        CellStyle12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.x1.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle12})
        Me.x1.TabIndex = 7
        '
        'y1
        '
        Me.y1.Fields.DecimalPart.MaxDigits = 2
        Me.y1.Fields.DecimalPart.MinDigits = 2
        Me.y1.Fields.IntegerPart.GroupSizes = New Integer() {3, 3, 0}
        Me.y1.Fields.IntegerPart.MaxDigits = 9
        Me.y1.HighlightText = True
        Me.y1.Location = New System.Drawing.Point(365, 22)
        Me.y1.Name = "y1"
        Me.y1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "SetZero"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Subtract, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.OemMinus, "SwitchSign"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Return, "ApplyRecommendedValue")})
        Me.y1.SideButtons.Add(DropDownButton7)
        Me.y1.Size = New System.Drawing.Size(72, 21)
        CellStyle24.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        Me.y1.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell"), CellStyle24})
        Me.y1.TabIndex = 8
        '
        'syurui
        '
        Me.syurui.Location = New System.Drawing.Point(36, 1)
        Me.syurui.MaxDropDownItems = 20
        Me.syurui.Name = "syurui"
        Me.syurui.Size = New System.Drawing.Size(197, 21)
        Me.syurui.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("rowcell")
        Me.syurui.TabIndex = 0
        '
        'ButtonCell1
        '
        Me.ButtonCell1.ButtonCommand = GrapeCity.Win.MultiRow.RowActionButtonCommands.Remove
        Me.ButtonCell1.Location = New System.Drawing.Point(437, 22)
        Me.ButtonCell1.Name = "ButtonCell1"
        Me.ButtonCell1.Size = New System.Drawing.Size(109, 21)
        Me.ButtonCell1.TabIndex = 9
        Me.ButtonCell1.Value = "削除"
        CellStyle19.BackColor = System.Drawing.Color.White
        Border1.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Fine, System.Drawing.Color.Silver)
        CellStyle19.Border = Border1
        CellStyle19.ForeColor = System.Drawing.Color.Black
        CellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        CellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.ColumnFootersDefaultCellStyle = CellStyle19
        CellStyle26.BackColor = System.Drawing.Color.White
        CellStyle26.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        Border8.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Fine, System.Drawing.Color.Silver)
        CellStyle26.Border = Border8
        CellStyle26.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle26.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle26.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle26.ForeColor = System.Drawing.Color.Black
        CellStyle26.Format = ""
        CellStyle26.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.ToRight
        CellStyle26.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Horizontal
        CellStyle26.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle26.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        CellStyle26.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle26.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.Pixel
        CellStyle26.Margin = New System.Windows.Forms.Padding(0)
        CellStyle26.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle26.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.True
        CellStyle26.Padding = New System.Windows.Forms.Padding(0)
        CellStyle26.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle26.PatternStyle = GrapeCity.Win.MultiRow.MultiRowHatchStyle.Undefined
        CellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        CellStyle26.SelectionForeColor = System.Drawing.Color.Black
        CellStyle26.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle26.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Pixel
        CellStyle26.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle26.TextAngle = 0.0!
        CellStyle26.TextEffect = GrapeCity.Win.MultiRow.TextEffect.None
        CellStyle26.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle26.TextIndent = 0
        CellStyle26.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle26.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle26.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.ColumnFootersDefaultHeaderCellStyle = CellStyle26
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderSection() {Me.ColumnHeaderSection1})
        CellStyle27.BackColor = System.Drawing.Color.White
        Border9.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Fine, System.Drawing.Color.Silver)
        CellStyle27.Border = Border9
        CellStyle27.ForeColor = System.Drawing.Color.Black
        CellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        CellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.ColumnHeadersDefaultCellStyle = CellStyle27
        CellStyle17.BackColor = System.Drawing.Color.White
        CellStyle17.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        Border2.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Fine, System.Drawing.Color.Silver)
        CellStyle17.Border = Border2
        CellStyle17.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle17.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle17.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle17.ForeColor = System.Drawing.Color.Black
        CellStyle17.Format = ""
        CellStyle17.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.ToRight
        CellStyle17.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Horizontal
        CellStyle17.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle17.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        CellStyle17.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle17.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.Pixel
        CellStyle17.Margin = New System.Windows.Forms.Padding(0)
        CellStyle17.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle17.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.True
        CellStyle17.Padding = New System.Windows.Forms.Padding(0)
        CellStyle17.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle17.PatternStyle = GrapeCity.Win.MultiRow.MultiRowHatchStyle.Undefined
        CellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        CellStyle17.SelectionForeColor = System.Drawing.Color.Black
        CellStyle17.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle17.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Pixel
        CellStyle17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle17.TextAngle = 0.0!
        CellStyle17.TextEffect = GrapeCity.Win.MultiRow.TextEffect.None
        CellStyle17.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle17.TextIndent = 0
        CellStyle17.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle17.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle17.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.ColumnHeadersDefaultHeaderCellStyle = CellStyle17
        Me.Height = 84
        CellStyle21.BackColor = System.Drawing.Color.Navy
        CellStyle21.ForeColor = System.Drawing.Color.White
        CellStyle22.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle22.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NamedCellStyles.AddRange(New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry() {New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("headerCell", CellStyle21), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("rowcell", CellStyle22)})
        CellStyle23.BackColor = System.Drawing.Color.White
        Border3.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Fine, System.Drawing.Color.Silver)
        CellStyle23.Border = Border3
        CellStyle23.ForeColor = System.Drawing.Color.Black
        CellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        CellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.RowsDefaultCellStyle = CellStyle23
        CellStyle15.BackColor = System.Drawing.Color.White
        CellStyle15.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        Border4.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Fine, System.Drawing.Color.Silver)
        CellStyle15.Border = Border4
        CellStyle15.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle15.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle15.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle15.ForeColor = System.Drawing.Color.Black
        CellStyle15.Format = ""
        CellStyle15.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.ToRight
        CellStyle15.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Horizontal
        CellStyle15.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle15.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        CellStyle15.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle15.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.Pixel
        CellStyle15.Margin = New System.Windows.Forms.Padding(0)
        CellStyle15.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle15.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.True
        CellStyle15.Padding = New System.Windows.Forms.Padding(0)
        CellStyle15.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle15.PatternStyle = GrapeCity.Win.MultiRow.MultiRowHatchStyle.Undefined
        CellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        CellStyle15.SelectionForeColor = System.Drawing.Color.Black
        CellStyle15.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(Nothing, GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.ToRight)
        CellStyle15.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Pixel
        CellStyle15.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle15.TextAngle = 0.0!
        CellStyle15.TextEffect = GrapeCity.Win.MultiRow.TextEffect.None
        CellStyle15.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Overlay
        CellStyle15.TextIndent = 0
        CellStyle15.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle15.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle15.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.RowsDefaultHeaderCellStyle = CellStyle15
        Me.Width = 546

    End Sub
    Private ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
    Friend WithEvents RowHeaderCell1 As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents x As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents y As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents wid As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents heig As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents mojisize As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents itemname As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents yokoiti As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents tateiti As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents haba As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents takasa As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents CornerHeaderCell1 As GrapeCity.Win.MultiRow.CornerHeaderCell
    Friend WithEvents fontsize As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents prtno As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents moji As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents x1 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents y1 As GrapeCity.Win.MultiRow.InputMan.GcNumberCell
    Friend WithEvents HeaderCell1 As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents HeaderCell2 As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents HeaderCell3 As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents syurui As GrapeCity.Win.MultiRow.ComboBoxCell
    Friend WithEvents ButtonCell1 As GrapeCity.Win.MultiRow.ButtonCell
End Class
