<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_todoke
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
        Me.components = New System.ComponentModel.Container()
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP", False)
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType17 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.cms_kazoku = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_tel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_iraidou = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.依頼主と同じToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GcBalloonTip1 = New GrapeCity.Win.Components.GcBalloonTip()
        Me.cm_ken = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_city = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_town = New System.Windows.Forms.ContextMenuStrip(Me.components)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_iraidou.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, 届" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "け" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "先"
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(498, 154)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 9
        Me.fps_list.RowCount = 7
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fps_list.Cells.Get(0, 0).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType1.Multiline = True
        CellType1.WordWrap = True
        Me.fps_list.Cells.Get(0, 0).CellType = CellType1
        Me.fps_list.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Navy
        Me.fps_list.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 0).Locked = True
        Me.fps_list.Cells.Get(0, 0).RowSpan = 7
        Me.fps_list.Cells.Get(0, 0).Value = "届" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "け" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "先"
        Me.fps_list.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fps_list.Cells.Get(0, 1).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Me.fps_list.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 1).Locked = True
        Me.fps_list.Cells.Get(0, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.fps_list.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(0, 1).ParseFormatString = "n"
        Me.fps_list.Cells.Get(0, 1).RowSpan = 7
        Me.fps_list.Cells.Get(0, 1).Value = 1
        Me.fps_list.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 2).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        CellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType2.ShadowSize = 3
        CellType2.Text = "顧客番号"
        Me.fps_list.Cells.Get(0, 2).CellType = CellType2
        Me.fps_list.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(0, 3).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        CellType3.MaxLength = 6
        Me.fps_list.Cells.Get(0, 3).CellType = CellType3
        Me.fps_list.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 3).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.fps_list.Cells.Get(0, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(0, 3).ParseFormatString = "n"
        Me.fps_list.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(0, 4).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType4.ShadowSize = 3
        CellType4.Text = "新規"
        CellType4.TextColor = System.Drawing.Color.White
        Me.fps_list.Cells.Get(0, 4).CellType = CellType4
        Me.fps_list.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 4).Locked = False
        Me.fps_list.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(0, 5).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType5.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        CellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType5.ShadowSize = 3
        CellType5.Text = "電話"
        Me.fps_list.Cells.Get(0, 5).CellType = CellType5
        Me.fps_list.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 5).Locked = False
        Me.fps_list.Cells.Get(0, 5).Value = "電話"
        Me.fps_list.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(0, 6).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        CellType6.MaxLength = 15
        Me.fps_list.Cells.Get(0, 6).CellType = CellType6
        Me.fps_list.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 6).Locked = True
        Me.fps_list.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fps_list.Cells.Get(0, 7).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Me.fps_list.Cells.Get(0, 7).CellType = CellType7
        Me.fps_list.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 7).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.fps_list.Cells.Get(0, 7).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(0, 7).ParseFormatString = "n"
        Me.fps_list.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 8).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        CellType8.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
        CellType8.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType8.ShadowSize = 3
        CellType8.Text = "お客様検索"
        CellType8.TextColor = System.Drawing.Color.White
        Me.fps_list.Cells.Get(0, 8).CellType = CellType8
        Me.fps_list.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType9.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        CellType9.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType9.ShadowSize = 3
        CellType9.Text = "氏名"
        Me.fps_list.Cells.Get(1, 2).CellType = CellType9
        Me.fps_list.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(1, 2).Locked = False
        Me.fps_list.Cells.Get(1, 2).Value = "氏名"
        Me.fps_list.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(1, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType10.MaxLength = 50
        Me.fps_list.Cells.Get(1, 3).CellType = CellType10
        Me.fps_list.Cells.Get(1, 3).ColumnSpan = 4
        Me.fps_list.Cells.Get(1, 3).Locked = True
        Me.fps_list.Cells.Get(1, 3).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.fps_list.Cells.Get(1, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(1, 3).ParseFormatString = "E"
        Me.fps_list.Cells.Get(1, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(1, 7).Locked = True
        Me.fps_list.Cells.Get(1, 7).Value = "敬称"
        Me.fps_list.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(1, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Dim CellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        CellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType27.Editable = True
        CellType27.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType27.ItemData = New String() {"001", "002", "003"}
        CellType27.Items = New String() {"様", "御中", "先生"}
        Me.fps_list.Cells.Get(1, 8).CellType = CellType27
        Me.fps_list.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(1, 8).Locked = True
        Me.fps_list.Cells.Get(1, 8).Value = ""
        Me.fps_list.Cells.Get(1, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(2, 2).Locked = True
        Me.fps_list.Cells.Get(2, 2).Value = "会社"
        Me.fps_list.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType11.MaxLength = 50
        Me.fps_list.Cells.Get(2, 3).CellType = CellType11
        Me.fps_list.Cells.Get(2, 3).ColumnSpan = 6
        Me.fps_list.Cells.Get(2, 3).Locked = True
        Me.fps_list.Cells.Get(2, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(2, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(2, 5).CellType = CellType12
        Me.fps_list.Cells.Get(2, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(2, 6).CellType = CellType13
        Me.fps_list.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(3, 2).Locked = True
        Me.fps_list.Cells.Get(3, 2).Value = "郵便番号"
        Me.fps_list.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(3, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Dim CellType28 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        CellType28.Mask = "###-####"
        CellType28.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Cells.Get(3, 3).CellType = CellType28
        Me.fps_list.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(3, 3).Locked = True
        Me.fps_list.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(3, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(3, 4).CellType = CellType14
        Me.fps_list.Cells.Get(3, 4).ColumnSpan = 2
        Me.fps_list.Cells.Get(3, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(3, 4).Locked = True
        Me.fps_list.Cells.Get(3, 4).Value = "都道府県"
        Me.fps_list.Cells.Get(3, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(3, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(3, 5).CellType = CellType15
        Me.fps_list.Cells.Get(3, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(3, 5).Locked = True
        Me.fps_list.Cells.Get(3, 5).Value = "都道府県"
        Me.fps_list.Cells.Get(3, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(3, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType16.MaxLength = 50
        Me.fps_list.Cells.Get(3, 6).CellType = CellType16
        Me.fps_list.Cells.Get(3, 6).Locked = True
        Me.fps_list.Cells.Get(3, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType17.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
        CellType17.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType17.ShadowSize = 3
        CellType17.Text = "逆引検索"
        CellType17.TextColor = System.Drawing.Color.White
        Me.fps_list.Cells.Get(3, 7).CellType = CellType17
        Me.fps_list.Cells.Get(3, 7).ColumnSpan = 2
        Me.fps_list.Cells.Get(3, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(3, 7).Locked = True
        Me.fps_list.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(4, 2).Locked = True
        Me.fps_list.Cells.Get(4, 2).RowSpan = 2
        Me.fps_list.Cells.Get(4, 2).Value = "住所"
        Me.fps_list.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(4, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType18.MaxLength = 50
        Me.fps_list.Cells.Get(4, 3).CellType = CellType18
        Me.fps_list.Cells.Get(4, 3).ColumnSpan = 6
        Me.fps_list.Cells.Get(4, 3).Locked = True
        Me.fps_list.Cells.Get(4, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(4, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(4, 5).CellType = CellType19
        Me.fps_list.Cells.Get(4, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(4, 6).CellType = CellType20
        Me.fps_list.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(5, 2).Locked = True
        Me.fps_list.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(5, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType21.MaxLength = 50
        Me.fps_list.Cells.Get(5, 3).CellType = CellType21
        Me.fps_list.Cells.Get(5, 3).ColumnSpan = 6
        Me.fps_list.Cells.Get(5, 3).Locked = True
        Me.fps_list.Cells.Get(5, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 5).CellType = CellType22
        Me.fps_list.Cells.Get(5, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 6).CellType = CellType23
        Me.fps_list.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(6, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(6, 2).Locked = True
        Me.fps_list.Cells.Get(6, 2).Value = "FAX"
        Me.fps_list.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(6, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType24.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        CellType24.MaxLength = 15
        Me.fps_list.Cells.Get(6, 3).CellType = CellType24
        Me.fps_list.Cells.Get(6, 3).ColumnSpan = 2
        Me.fps_list.Cells.Get(6, 3).Locked = True
        Me.fps_list.Cells.Get(6, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(6, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(6, 5).CellType = CellType25
        Me.fps_list.Cells.Get(6, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(6, 5).Locked = True
        Me.fps_list.Cells.Get(6, 5).Value = "携帯"
        Me.fps_list.Cells.Get(6, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(6, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellType26.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        CellType26.MaxLength = 15
        Me.fps_list.Cells.Get(6, 6).CellType = CellType26
        Me.fps_list.Cells.Get(6, 6).ColumnSpan = 3
        Me.fps_list.Cells.Get(6, 6).Locked = True
        Me.fps_list.ColumnHeader.Visible = False
        Me.fps_list.Columns.Get(0).Width = 30.0!
        Me.fps_list.Columns.Get(1).Width = 35.0!
        Me.fps_list.Columns.Get(2).Width = 65.0!
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 64.0!
        Me.fps_list.Columns.Get(4).Width = 39.0!
        Me.fps_list.Columns.Get(5).Width = 37.0!
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 112.0!
        Me.fps_list.Columns.Get(7).Width = 40.0!
        Me.fps_list.Columns.Get(8).Width = 72.0!
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.GrayAreaBackColor = System.Drawing.Color.White
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Visible = False
        Me.fps_list.Rows.Get(0).Height = 22.0!
        Me.fps_list.Rows.Get(1).Height = 22.0!
        Me.fps_list.Rows.Get(2).Height = 22.0!
        Me.fps_list.Rows.Get(3).Height = 22.0!
        Me.fps_list.Rows.Get(4).Height = 22.0!
        Me.fps_list.Rows.Get(5).Height = 22.0!
        Me.fps_list.Rows.Get(6).Height = 22.0!
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cms_kazoku
        '
        Me.cms_kazoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_kazoku.Name = "cms_kazoku"
        Me.cms_kazoku.Size = New System.Drawing.Size(61, 4)
        '
        'cms_tel
        '
        Me.cms_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_tel.Name = "cms_tel"
        Me.cms_tel.Size = New System.Drawing.Size(61, 4)
        '
        'cms_iraidou
        '
        Me.cms_iraidou.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_iraidou.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.依頼主と同じToolStripMenuItem})
        Me.cms_iraidou.Name = "cms_iraidou"
        Me.cms_iraidou.Size = New System.Drawing.Size(173, 26)
        '
        '依頼主と同じToolStripMenuItem
        '
        Me.依頼主と同じToolStripMenuItem.Name = "依頼主と同じToolStripMenuItem"
        Me.依頼主と同じToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.依頼主と同じToolStripMenuItem.Text = "依頼主と同じ"
        '
        'cm_ken
        '
        Me.cm_ken.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_ken.Name = "cms_tel"
        Me.cm_ken.Size = New System.Drawing.Size(61, 4)
        '
        'cm_city
        '
        Me.cm_city.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_city.Name = "cms_tel"
        Me.cm_city.Size = New System.Drawing.Size(61, 4)
        '
        'cm_town
        '
        Me.cm_town.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_town.Name = "cms_tel"
        Me.cm_town.Size = New System.Drawing.Size(61, 4)
        '
        'uc_todoke
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ContextMenuStrip = Me.cms_iraidou
        Me.Controls.Add(Me.fp_list)
        Me.Name = "uc_todoke"
        Me.Size = New System.Drawing.Size(498, 154)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_iraidou.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Public WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents cms_kazoku As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_tel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_iraidou As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 依頼主と同じToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GcBalloonTip1 As GrapeCity.Win.Components.GcBalloonTip
    Friend WithEvents cm_ken As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cm_city As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cm_town As System.Windows.Forms.ContextMenuStrip

End Class
