Partial Public Class Grid

    ''' <summary>
    ''' The data row of the grid's current row (the sales statistics open the document of the row
    ''' shown); Nothing when no data row is current.
    ''' </summary>
    Public ReadOnly Property CurrentDataRow() As DataRow
        Get
            Dim r As Janus.Windows.GridEX.GridEXRow = Me.GetRow()
            If r Is Nothing Then Return Nothing
            Dim drv As DataRowView = TryCast(r.DataRow, DataRowView)
            If drv Is Nothing Then Return TryCast(r.DataRow, DataRow)
            Return drv.Row
        End Get
    End Property

End Class
