'+---------------------------------------------------------------------------+
'¦ ?@ ?\ ?¢                                                           ¦
'¦             rpt_Seikyu_IraiTodokeSyoTax.vb                               ¦
'¦                                                                         ¦
'¦ ?@ ?¨±¸¼Þ¬Ý                                                         ¦
'¦     VB.NET                                                              ¦
'¦                                                                         ¦
'¦ ?@ µÌÞ¸                                          VER 1.0               ¦
'+---------------------------------------------------------------------------+

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

'******************************************************************************
'   ?@ class ?\ ?\
'      ?¢µÎÞÀ  : rpt_Seikyu_IraiTodokeSyoTax.rpt
'
'******************************************************************************
Public Class rpt_Seikyu_IraiTodokeSyoTax
	Inherits ReportClass

    ''' <summary>
    ''' Creates the strongly typed report object for rpt_Seikyu_IraiTodokeSyoTax.rpt. Apart from the
    ''' base ReportClass constructor nothing runs, so every section and parameter reached below
    ''' comes from the resource named by ResourceName and FullResourceName.
    ''' </summary>
    Public Sub New()
        ' VB.NET requires an explicit MyBase.New() call to remain the first statement in the
        ' constructor. New initialisation belongs after this line.
        MyBase.New()
    End Sub

#Region " Report Designer generated code "
    ''' <summary>
    ''' The setter ignores its value, so this class stays tied to the Tax report file no matter what
    ''' a caller or the designer assigns.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Matches the .rpt file name exactly, extension included, and differs from the other
            ' two report classes only by its Tax suffix. A rename of the file must be mirrored
            ' here.
            Return "rpt_Seikyu_IraiTodokeSyoTax.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
#End Region

    '/ <summary>
    '/ Designer ¶ð¡½Ý³î°
    '/ </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Reads as True every time, and assignments have no effect. Goes together with
            ' FullResourceName, the namespace-qualified form of the resource name.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    '/ <summary>
    '/ Designer?±?½Ýºß½
    '/ </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Root namespace "seikyu" plus the .rpt file name, the form VB.NET uses for an
            ' embedded resource. This string must follow any change to the project's root
            ' namespace or to the file name.
            Return "seikyu.rpt_Seikyu_IraiTodokeSyoTax.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? Section1 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section accessors pick entries from ReportDefinition.Sections by position, so this
            ' is the first section of the Tax layout. Any reorder, insert or delete of sections in
            ' the .rpt changes what all ten accessors return. Browsable(False) and the Hidden
            ' serialization setting keep them out of the property grid and out of designer-written
            ' code.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? Section2 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 1, the second section in layout order.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? GroupHeaderSection1 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The header numbers in the names (1, 3, 5, 6) do not match their indices (2, 3, 4,
            ' 5). For example, GroupHeaderSection3 returns Sections(3) only by coincidence, while
            ' GroupHeaderSection5 returns Sections(4).
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? GroupHeaderSection3 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3, the section right after GroupHeaderSection1.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? GroupHeaderSection5 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4, one below the number in its name.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? GroupHeaderSection6 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property GroupHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5, closing the run of group-header accessors at 2 to 5.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? Section3 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6, after the group headers and before the lone group footer accessor.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? GroupFooterSection1 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7, the single group footer exposed alongside four group headers.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? Section4 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 8, after the group footer.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    '/ <summary>
    '/ ¾ÞÝ¼®ÝºÎ¯? Section5 Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9, the last section accessor. The Tax layout must contain at least ten
            ' sections for all of them to resolve.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

	'/ <summary>
	'/ ¿Ü°ÒÝýÀ×°Úé¸Þ:?o?Ê·Û¸Þ?¢ØÀ½Ì«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
	'/ </summary>
	<System.ComponentModel.Browsable(False), _
	 System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_tel() As CrystalDecisions.Shared.IParameterField
        Get
            ' DataDefinition.ParameterFields is indexed by position, so Parameter_tel is whatever
            ' parameter is first in the Tax .rpt. Inserting a parameter ahead of it in the report
            ' moves this property and all later ones onto different fields.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:ÐÊÞ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_bank() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 1 in the parameter list.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:¥Ú½×ÝÄÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_hiduke() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 2 in the parameter list.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:·®³Ù¸¸³ÝÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_keisyo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 3 in the parameter list.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:§­¼ÑÀ²ÙÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_title() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 4 in the parameter list.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:Ì§ÒÀ²ÙÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_comment() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 5 in the parameter list.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:¸¼?ÝÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_shrink() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 6 in the parameter list.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:ºÚµÜ½ÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_atena() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 7 in the parameter list.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:ÈÝÔÃØ²ÙÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_amounttitle() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 8 in the parameter list.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    '/ <summary>
    '/ ¿Ü°ÒÝýÀ×°Úé¸Þ:ÃÞÝÎÞÝÀ²ÙÀÌ«?¸Æ°Ì¨Û½Ø¼°Ñ¾Ù
    '/ </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_dttitle() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 9, the tenth parameter. rpt_Seikyu_IraiTodokeSyo and
            ' rpt_Seikyu_IraiTodokeSyoOutTax use the same names at the same indices, so shared
            ' code that sets these parameters stays correct only while all three .rpt files keep
            ' one parameter order.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

End Class
