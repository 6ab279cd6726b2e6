Option Compare Text

Public Class BdgTipoRecogidaVendimia

#Region " Código generado por el Diseñador "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            ' The key can only be typed on rows not yet saved, so existing collection types keep
            ' their IDTipoRecogida.
            e.Cancel = (Not .GetRow.DataRow Is Nothing AndAlso CType(.GetRow.DataRow, DataRowView).Row.RowState <> DataRowState.Added AndAlso e.Column.Key = "IDTipoRecogida")
        End With
    End Sub

End Class
