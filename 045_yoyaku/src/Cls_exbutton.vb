''' <summary>
''' A placeholder button of the template screens: it carries the placeholder text it inserts.
''' </summary>
Public Class Cls_exbutton
    Inherits System.Windows.Forms.Button

    Public is_bunrui_name As String = ""
    Public is_kbn As String = ""
    Public is_replace As String = ""
    Public il_id As Long
End Class
