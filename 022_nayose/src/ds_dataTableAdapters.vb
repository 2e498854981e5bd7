Namespace ds_dataTableAdapters

    ''' <summary>The adapter the designers place beside ds_data; the forms fill the table themselves.</summary>
    Public Class CustomerTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True
    End Class
End Namespace
