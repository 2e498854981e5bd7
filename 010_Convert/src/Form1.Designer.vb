<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType10 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType11 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType12 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType13 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType14 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType15 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType16 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType17 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType18 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType19 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType20 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType21 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType22 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType23 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType24 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType25 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType26 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType27 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType28 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType29 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType30 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType31 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim ProgressCellType1 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType2 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType3 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType4 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType5 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType6 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType7 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType8 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType9 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType10 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType11 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType12 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType13 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType14 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType15 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType16 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType17 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType18 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType19 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType20 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType21 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType22 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType23 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType24 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType25 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType26 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType27 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType28 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType29 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType30 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType31 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ProgressCellType32 As FarPoint.Win.Spread.CellType.ProgressCellType = New FarPoint.Win.Spread.CellType.ProgressCellType
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.prg_bar = New System.Windows.Forms.ProgressBar
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ofd_file = New System.Windows.Forms.OpenFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.83784!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(772, 625)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 76)
        Me.Panel1.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(611, 26)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(138, 40)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "参照..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(13, 33)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(586, 28)
        Me.TextBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(428, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "宅配管理プレミアムバックアップファイル"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.FpSpread1)
        Me.Panel2.Controls.Add(Me.prg_bar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(6, 91)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(760, 464)
        Me.Panel2.TabIndex = 1
        '
        'FpSpread1
        '
        Me.FpSpread1.About = "3.0.2006.2005"
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.BackColor = System.Drawing.SystemColors.Control
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.Location = New System.Drawing.Point(0, 40)
        Me.FpSpread1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.FpSpread1.Size = New System.Drawing.Size(760, 424)
        Me.FpSpread1.TabIndex = 1
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 3
        Me.fps_list.ColumnHeader.RowCount = 0
        Me.fps_list.RowCount = 31
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Colorful1
        CheckBoxCellType1.Picture.False = CType(ComponentResourceManager.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.True = CType(ComponentResourceManager.GetObject("resource.True"), System.Drawing.Image)
        Me.fps_list.Cells.Get(0, 0).CellType = CheckBoxCellType1
        Me.fps_list.Cells.Get(0, 0).Value = False
        ProgressCellType1.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType1.Text = ""
        Me.fps_list.Cells.Get(0, 2).CellType = ProgressCellType1
        Me.fps_list.Cells.Get(0, 2).Value = 0
        CheckBoxCellType2.Picture.False = CType(ComponentResourceManager.GetObject("resource.False1"), System.Drawing.Image)
        CheckBoxCellType2.Picture.True = CType(ComponentResourceManager.GetObject("resource.True1"), System.Drawing.Image)
        Me.fps_list.Cells.Get(1, 0).CellType = CheckBoxCellType2
        ProgressCellType2.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType2.Text = ""
        Me.fps_list.Cells.Get(1, 2).CellType = ProgressCellType2
        Me.fps_list.Cells.Get(1, 2).Value = 0
        CheckBoxCellType3.Picture.False = CType(ComponentResourceManager.GetObject("resource.False2"), System.Drawing.Image)
        CheckBoxCellType3.Picture.True = CType(ComponentResourceManager.GetObject("resource.True2"), System.Drawing.Image)
        Me.fps_list.Cells.Get(2, 0).CellType = CheckBoxCellType3
        ProgressCellType3.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType3.Text = ""
        Me.fps_list.Cells.Get(2, 2).CellType = ProgressCellType3
        Me.fps_list.Cells.Get(2, 2).Value = 0
        CheckBoxCellType4.Picture.False = CType(ComponentResourceManager.GetObject("resource.False3"), System.Drawing.Image)
        CheckBoxCellType4.Picture.True = CType(ComponentResourceManager.GetObject("resource.True3"), System.Drawing.Image)
        Me.fps_list.Cells.Get(3, 0).CellType = CheckBoxCellType4
        ProgressCellType4.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType4.Text = ""
        Me.fps_list.Cells.Get(3, 2).CellType = ProgressCellType4
        Me.fps_list.Cells.Get(3, 2).Value = 0
        CheckBoxCellType5.Picture.False = CType(ComponentResourceManager.GetObject("resource.False4"), System.Drawing.Image)
        CheckBoxCellType5.Picture.True = CType(ComponentResourceManager.GetObject("resource.True4"), System.Drawing.Image)
        Me.fps_list.Cells.Get(4, 0).CellType = CheckBoxCellType5
        ProgressCellType5.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType5.Text = ""
        Me.fps_list.Cells.Get(4, 2).CellType = ProgressCellType5
        Me.fps_list.Cells.Get(4, 2).Value = 0
        CheckBoxCellType6.Picture.False = CType(ComponentResourceManager.GetObject("resource.False5"), System.Drawing.Image)
        CheckBoxCellType6.Picture.True = CType(ComponentResourceManager.GetObject("resource.True5"), System.Drawing.Image)
        Me.fps_list.Cells.Get(5, 0).CellType = CheckBoxCellType6
        ProgressCellType6.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType6.Text = ""
        Me.fps_list.Cells.Get(5, 2).CellType = ProgressCellType6
        Me.fps_list.Cells.Get(5, 2).Value = 0
        CheckBoxCellType7.Picture.False = CType(ComponentResourceManager.GetObject("resource.False6"), System.Drawing.Image)
        CheckBoxCellType7.Picture.True = CType(ComponentResourceManager.GetObject("resource.True6"), System.Drawing.Image)
        Me.fps_list.Cells.Get(6, 0).CellType = CheckBoxCellType7
        ProgressCellType7.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType7.Text = ""
        Me.fps_list.Cells.Get(6, 2).CellType = ProgressCellType7
        Me.fps_list.Cells.Get(6, 2).Value = 0
        CheckBoxCellType8.Picture.False = CType(ComponentResourceManager.GetObject("resource.False7"), System.Drawing.Image)
        CheckBoxCellType8.Picture.True = CType(ComponentResourceManager.GetObject("resource.True7"), System.Drawing.Image)
        Me.fps_list.Cells.Get(7, 0).CellType = CheckBoxCellType8
        ProgressCellType8.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType8.Text = ""
        Me.fps_list.Cells.Get(7, 2).CellType = ProgressCellType8
        Me.fps_list.Cells.Get(7, 2).Value = 0
        CheckBoxCellType9.Picture.False = CType(ComponentResourceManager.GetObject("resource.False8"), System.Drawing.Image)
        CheckBoxCellType9.Picture.True = CType(ComponentResourceManager.GetObject("resource.True8"), System.Drawing.Image)
        Me.fps_list.Cells.Get(8, 0).CellType = CheckBoxCellType9
        ProgressCellType9.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType9.Text = ""
        Me.fps_list.Cells.Get(8, 2).CellType = ProgressCellType9
        Me.fps_list.Cells.Get(8, 2).Value = 0
        CheckBoxCellType10.Picture.False = CType(ComponentResourceManager.GetObject("resource.False9"), System.Drawing.Image)
        CheckBoxCellType10.Picture.True = CType(ComponentResourceManager.GetObject("resource.True9"), System.Drawing.Image)
        Me.fps_list.Cells.Get(9, 0).CellType = CheckBoxCellType10
        ProgressCellType10.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType10.Text = ""
        Me.fps_list.Cells.Get(9, 2).CellType = ProgressCellType10
        Me.fps_list.Cells.Get(9, 2).Value = 0
        CheckBoxCellType11.Picture.False = CType(ComponentResourceManager.GetObject("resource.False10"), System.Drawing.Image)
        CheckBoxCellType11.Picture.True = CType(ComponentResourceManager.GetObject("resource.True10"), System.Drawing.Image)
        Me.fps_list.Cells.Get(10, 0).CellType = CheckBoxCellType11
        ProgressCellType11.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType11.Text = ""
        Me.fps_list.Cells.Get(10, 2).CellType = ProgressCellType11
        Me.fps_list.Cells.Get(10, 2).Value = 0
        CheckBoxCellType12.Picture.False = CType(ComponentResourceManager.GetObject("resource.False11"), System.Drawing.Image)
        CheckBoxCellType12.Picture.True = CType(ComponentResourceManager.GetObject("resource.True11"), System.Drawing.Image)
        Me.fps_list.Cells.Get(11, 0).CellType = CheckBoxCellType12
        ProgressCellType12.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType12.Text = ""
        Me.fps_list.Cells.Get(11, 2).CellType = ProgressCellType12
        Me.fps_list.Cells.Get(11, 2).Value = 0
        CheckBoxCellType13.Picture.False = CType(ComponentResourceManager.GetObject("resource.False12"), System.Drawing.Image)
        CheckBoxCellType13.Picture.True = CType(ComponentResourceManager.GetObject("resource.True12"), System.Drawing.Image)
        Me.fps_list.Cells.Get(12, 0).CellType = CheckBoxCellType13
        ProgressCellType13.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType13.Text = ""
        Me.fps_list.Cells.Get(12, 2).CellType = ProgressCellType13
        Me.fps_list.Cells.Get(12, 2).Value = 0
        CheckBoxCellType14.Picture.False = CType(ComponentResourceManager.GetObject("resource.False13"), System.Drawing.Image)
        CheckBoxCellType14.Picture.True = CType(ComponentResourceManager.GetObject("resource.True13"), System.Drawing.Image)
        Me.fps_list.Cells.Get(13, 0).CellType = CheckBoxCellType14
        ProgressCellType14.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType14.Text = ""
        Me.fps_list.Cells.Get(13, 2).CellType = ProgressCellType14
        Me.fps_list.Cells.Get(13, 2).Value = 0
        CheckBoxCellType15.Picture.False = CType(ComponentResourceManager.GetObject("resource.False14"), System.Drawing.Image)
        CheckBoxCellType15.Picture.True = CType(ComponentResourceManager.GetObject("resource.True14"), System.Drawing.Image)
        Me.fps_list.Cells.Get(14, 0).CellType = CheckBoxCellType15
        ProgressCellType15.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType15.Text = ""
        Me.fps_list.Cells.Get(14, 2).CellType = ProgressCellType15
        Me.fps_list.Cells.Get(14, 2).Value = 0
        CheckBoxCellType16.Picture.False = CType(ComponentResourceManager.GetObject("resource.False15"), System.Drawing.Image)
        CheckBoxCellType16.Picture.True = CType(ComponentResourceManager.GetObject("resource.True15"), System.Drawing.Image)
        Me.fps_list.Cells.Get(15, 0).CellType = CheckBoxCellType16
        ProgressCellType16.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType16.Text = ""
        Me.fps_list.Cells.Get(15, 2).CellType = ProgressCellType16
        Me.fps_list.Cells.Get(15, 2).Value = 0
        CheckBoxCellType17.Picture.False = CType(ComponentResourceManager.GetObject("resource.False16"), System.Drawing.Image)
        CheckBoxCellType17.Picture.True = CType(ComponentResourceManager.GetObject("resource.True16"), System.Drawing.Image)
        Me.fps_list.Cells.Get(16, 0).CellType = CheckBoxCellType17
        ProgressCellType17.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType17.Text = ""
        Me.fps_list.Cells.Get(16, 2).CellType = ProgressCellType17
        Me.fps_list.Cells.Get(16, 2).Value = 0
        CheckBoxCellType18.Picture.False = CType(ComponentResourceManager.GetObject("resource.False17"), System.Drawing.Image)
        CheckBoxCellType18.Picture.True = CType(ComponentResourceManager.GetObject("resource.True17"), System.Drawing.Image)
        Me.fps_list.Cells.Get(17, 0).CellType = CheckBoxCellType18
        ProgressCellType18.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType18.Text = ""
        Me.fps_list.Cells.Get(17, 2).CellType = ProgressCellType18
        Me.fps_list.Cells.Get(17, 2).Value = 0
        CheckBoxCellType19.Picture.False = CType(ComponentResourceManager.GetObject("resource.False18"), System.Drawing.Image)
        CheckBoxCellType19.Picture.True = CType(ComponentResourceManager.GetObject("resource.True18"), System.Drawing.Image)
        Me.fps_list.Cells.Get(18, 0).CellType = CheckBoxCellType19
        ProgressCellType19.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType19.Text = ""
        Me.fps_list.Cells.Get(18, 2).CellType = ProgressCellType19
        Me.fps_list.Cells.Get(18, 2).Value = 0
        CheckBoxCellType20.Picture.False = CType(ComponentResourceManager.GetObject("resource.False19"), System.Drawing.Image)
        CheckBoxCellType20.Picture.True = CType(ComponentResourceManager.GetObject("resource.True19"), System.Drawing.Image)
        Me.fps_list.Cells.Get(19, 0).CellType = CheckBoxCellType20
        ProgressCellType20.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType20.Text = ""
        Me.fps_list.Cells.Get(19, 2).CellType = ProgressCellType20
        Me.fps_list.Cells.Get(19, 2).Value = 0
        CheckBoxCellType21.Picture.False = CType(ComponentResourceManager.GetObject("resource.False20"), System.Drawing.Image)
        CheckBoxCellType21.Picture.True = CType(ComponentResourceManager.GetObject("resource.True20"), System.Drawing.Image)
        Me.fps_list.Cells.Get(20, 0).CellType = CheckBoxCellType21
        ProgressCellType21.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType21.Text = ""
        Me.fps_list.Cells.Get(20, 2).CellType = ProgressCellType21
        Me.fps_list.Cells.Get(20, 2).Value = 0
        CheckBoxCellType22.Picture.False = CType(ComponentResourceManager.GetObject("resource.False21"), System.Drawing.Image)
        CheckBoxCellType22.Picture.True = CType(ComponentResourceManager.GetObject("resource.True21"), System.Drawing.Image)
        Me.fps_list.Cells.Get(21, 0).CellType = CheckBoxCellType22
        ProgressCellType22.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType22.Text = ""
        Me.fps_list.Cells.Get(21, 2).CellType = ProgressCellType22
        Me.fps_list.Cells.Get(21, 2).Value = 0
        CheckBoxCellType23.Picture.False = CType(ComponentResourceManager.GetObject("resource.False22"), System.Drawing.Image)
        CheckBoxCellType23.Picture.True = CType(ComponentResourceManager.GetObject("resource.True22"), System.Drawing.Image)
        Me.fps_list.Cells.Get(22, 0).CellType = CheckBoxCellType23
        ProgressCellType23.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType23.Text = ""
        Me.fps_list.Cells.Get(22, 2).CellType = ProgressCellType23
        Me.fps_list.Cells.Get(22, 2).Value = 0
        CheckBoxCellType24.Picture.False = CType(ComponentResourceManager.GetObject("resource.False23"), System.Drawing.Image)
        CheckBoxCellType24.Picture.True = CType(ComponentResourceManager.GetObject("resource.True23"), System.Drawing.Image)
        Me.fps_list.Cells.Get(23, 0).CellType = CheckBoxCellType24
        ProgressCellType24.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType24.Text = ""
        Me.fps_list.Cells.Get(23, 2).CellType = ProgressCellType24
        Me.fps_list.Cells.Get(23, 2).Value = 0
        CheckBoxCellType25.Picture.False = CType(ComponentResourceManager.GetObject("resource.False24"), System.Drawing.Image)
        CheckBoxCellType25.Picture.True = CType(ComponentResourceManager.GetObject("resource.True24"), System.Drawing.Image)
        Me.fps_list.Cells.Get(24, 0).CellType = CheckBoxCellType25
        ProgressCellType25.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType25.Text = ""
        Me.fps_list.Cells.Get(24, 2).CellType = ProgressCellType25
        Me.fps_list.Cells.Get(24, 2).Value = 0
        CheckBoxCellType26.Picture.False = CType(ComponentResourceManager.GetObject("resource.False25"), System.Drawing.Image)
        CheckBoxCellType26.Picture.True = CType(ComponentResourceManager.GetObject("resource.True25"), System.Drawing.Image)
        Me.fps_list.Cells.Get(25, 0).CellType = CheckBoxCellType26
        ProgressCellType26.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType26.Text = ""
        Me.fps_list.Cells.Get(25, 2).CellType = ProgressCellType26
        Me.fps_list.Cells.Get(25, 2).Value = 0
        CheckBoxCellType27.Picture.False = CType(ComponentResourceManager.GetObject("resource.False26"), System.Drawing.Image)
        CheckBoxCellType27.Picture.True = CType(ComponentResourceManager.GetObject("resource.True26"), System.Drawing.Image)
        Me.fps_list.Cells.Get(26, 0).CellType = CheckBoxCellType27
        ProgressCellType27.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType27.Text = ""
        Me.fps_list.Cells.Get(26, 2).CellType = ProgressCellType27
        Me.fps_list.Cells.Get(26, 2).Value = 0
        CheckBoxCellType28.Picture.False = CType(ComponentResourceManager.GetObject("resource.False27"), System.Drawing.Image)
        CheckBoxCellType28.Picture.True = CType(ComponentResourceManager.GetObject("resource.True27"), System.Drawing.Image)
        Me.fps_list.Cells.Get(27, 0).CellType = CheckBoxCellType28
        ProgressCellType28.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType28.Text = ""
        Me.fps_list.Cells.Get(27, 2).CellType = ProgressCellType28
        Me.fps_list.Cells.Get(27, 2).Value = 0
        CheckBoxCellType29.Picture.False = CType(ComponentResourceManager.GetObject("resource.False28"), System.Drawing.Image)
        CheckBoxCellType29.Picture.True = CType(ComponentResourceManager.GetObject("resource.True28"), System.Drawing.Image)
        Me.fps_list.Cells.Get(28, 0).CellType = CheckBoxCellType29
        ProgressCellType29.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType29.Text = ""
        Me.fps_list.Cells.Get(28, 2).CellType = ProgressCellType29
        Me.fps_list.Cells.Get(28, 2).Value = 0
        CheckBoxCellType30.Picture.False = CType(ComponentResourceManager.GetObject("resource.False29"), System.Drawing.Image)
        CheckBoxCellType30.Picture.True = CType(ComponentResourceManager.GetObject("resource.True29"), System.Drawing.Image)
        Me.fps_list.Cells.Get(29, 0).CellType = CheckBoxCellType30
        ProgressCellType30.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType30.Text = ""
        Me.fps_list.Cells.Get(29, 2).CellType = ProgressCellType30
        Me.fps_list.Cells.Get(29, 2).Value = 0
        CheckBoxCellType31.Picture.False = CType(ComponentResourceManager.GetObject("resource.False30"), System.Drawing.Image)
        CheckBoxCellType31.Picture.True = CType(ComponentResourceManager.GetObject("resource.True30"), System.Drawing.Image)
        Me.fps_list.Cells.Get(30, 0).CellType = CheckBoxCellType31
        ProgressCellType31.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType31.Text = ""
        Me.fps_list.Cells.Get(30, 2).CellType = ProgressCellType31
        Me.fps_list.Cells.Get(30, 2).Value = 0
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 53.0!
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 362.0!
        ProgressCellType32.Style = FarPoint.Win.ProgressStyle.Continuous
        ProgressCellType32.Text = ""
        Me.fps_list.Columns.Get(2).CellType = ProgressCellType32
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 287.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_list.PrintInfo.ZoomFactor = 1.0!
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.Rows.Get(0).Height = 35.0!
        Me.fps_list.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(1).Height = 35.0!
        Me.fps_list.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(2).Height = 35.0!
        Me.fps_list.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(3).Height = 35.0!
        Me.fps_list.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(4).Height = 35.0!
        Me.fps_list.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(5).Height = 35.0!
        Me.fps_list.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(6).Height = 35.0!
        Me.fps_list.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(7).Height = 35.0!
        Me.fps_list.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(8).Height = 35.0!
        Me.fps_list.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(9).Height = 35.0!
        Me.fps_list.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(10).Height = 35.0!
        Me.fps_list.Rows.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(11).Height = 35.0!
        Me.fps_list.Rows.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(12).Height = 35.0!
        Me.fps_list.Rows.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(13).Height = 35.0!
        Me.fps_list.Rows.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(14).Height = 35.0!
        Me.fps_list.Rows.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(15).Height = 35.0!
        Me.fps_list.Rows.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(16).Height = 35.0!
        Me.fps_list.Rows.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(17).Height = 35.0!
        Me.fps_list.Rows.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(18).Height = 35.0!
        Me.fps_list.Rows.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(19).Height = 35.0!
        Me.fps_list.Rows.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(20).Height = 35.0!
        Me.fps_list.Rows.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(21).Height = 35.0!
        Me.fps_list.Rows.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(22).Height = 35.0!
        Me.fps_list.Rows.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(23).Height = 35.0!
        Me.fps_list.Rows.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(24).Height = 35.0!
        Me.fps_list.Rows.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(25).Height = 35.0!
        Me.fps_list.Rows.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(26).Height = 35.0!
        Me.fps_list.Rows.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(27).Height = 35.0!
        Me.fps_list.Rows.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(28).Height = 35.0!
        Me.fps_list.Rows.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(29).Height = 35.0!
        Me.fps_list.Rows.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Rows.Get(30).Height = 35.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'prg_bar
        '
        Me.prg_bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.prg_bar.Location = New System.Drawing.Point(0, 0)
        Me.prg_bar.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.prg_bar.Maximum = 48
        Me.prg_bar.Name = "prg_bar"
        Me.prg_bar.Size = New System.Drawing.Size(760, 40)
        Me.prg_bar.Step = 1
        Me.prg_bar.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(6, 565)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(760, 55)
        Me.Panel3.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Location = New System.Drawing.Point(494, 0)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(266, 55)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(278, 55)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "データコンバート開始"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ofd_file
        '
        Me.ofd_file.AddExtension = False
        Me.ofd_file.DefaultExt = "bak"
        Me.ofd_file.Filter = "バックアップファイル|*.bak|すべてのファイル|*.*"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 625)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データコンバート"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents prg_bar As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ofd_file As System.Windows.Forms.OpenFileDialog

End Class
