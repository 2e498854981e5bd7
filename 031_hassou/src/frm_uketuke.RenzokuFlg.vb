' Stores a flag on the form whose setter keeps the visibility of cb_prvrenzoku and cb_nextrenzoku
' matched to it.
Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


    Public Property il_renzokuflg As Boolean
        Get
            Return il_renzokuflg_
        End Get
        Set(value As Boolean)
            il_renzokuflg_ = value
            ' True shows both controls and False hides both; reading the property leaves
            ' visibility unchanged.
            If il_renzokuflg_ Then
                cb_prvrenzoku.Visible = True
                cb_nextrenzoku.Visible = True
            Else
                cb_prvrenzoku.Visible = False
                cb_nextrenzoku.Visible = False
            End If
        End Set
    End Property
End Class
