Partial Public Class Grid

    ''' <summary>
    ''' Whether the grid's rows hold changes not saved yet: a row added, changed or deleted in its
    ''' table (041's work order refuses to update stocks while its material control grid has them).
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DataChanged() As Boolean
        Get
            Dim dt As DataTable = TryCast(Me.DataSource, DataTable)
            Return dt IsNot Nothing AndAlso dt.GetChanges() IsNot Nothing
        End Get
    End Property

End Class
