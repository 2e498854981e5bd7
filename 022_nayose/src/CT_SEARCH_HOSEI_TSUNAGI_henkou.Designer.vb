<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CT_SEARCH_HOSEI_TSUNAGI_henkou
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
    End Sub

    Friend WithEvents highTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents searchButtonTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents searchButtonControl As kihon.ButtonControl
    Friend WithEvents highSearchControl As kihon.SearchControl
    Friend WithEvents middleLeftTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents middleLeftSearchControl As kihon.SearchControl
    Friend WithEvents middleLeftSearchNestControl As kihon.SearchNestControl
    Friend WithEvents middleCaptionControl As kihon.CaptionControl
    Friend WithEvents middleRightTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents middleRightSearchControl As kihon.SearchControl
    Friend WithEvents middleRightSearchNestControl As kihon.SearchNestControl
    Friend WithEvents lowerLeftTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lowerLeftSearchControl As kihon.SearchControl
    Friend WithEvents lowerLeftSearchNestControl As kihon.SearchNestControl
    Friend WithEvents lowerCaptionControl As kihon.CaptionControl
    Friend WithEvents lowerRightTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lowerRightSearchControl As kihon.SearchControl
    Friend WithEvents lowerRightSearchNestControl As kihon.SearchNestControl
    Friend WithEvents highCaptionControl As kihon.CaptionControl

#End Region
End Class
