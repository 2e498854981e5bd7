''' <summary>
''' The recipients screen of the seal-type slip print (Frm_irai_SealPrint): Frm_todoke's screen.
''' </summary>
Public Class Frm_todoke_sealPrint
    Inherits Frm_todoke
End Class
