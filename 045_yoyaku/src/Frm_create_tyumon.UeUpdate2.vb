Partial Public Class Frm_create_tyumon

    ''' <summary>
    ''' The save asked for on closing: the tag flags of the first tab.
    ''' </summary>
    Private Sub ue_update2()
        ue_update()
    End Sub

    ''' <summary>
    ''' Enter does nothing inside the roster grid, as EnterKeyOff does for fp_list.
    ''' </summary>
    Private Sub EnterKeyOff2()
        Dim spreadMap As FarPoint.Win.Spread.InputMap = fp_hanpu.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        spreadMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

End Class
