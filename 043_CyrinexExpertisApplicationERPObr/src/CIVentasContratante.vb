' A search form whose grid loads a value list for EstadoCivil, builds its query filter from the
' search fields, and opens a sales record when an AbrirFicha cell is clicked. Option Compare Text
' makes string comparisons here, including the Select Case on column keys, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CIVentasContratante
    Inherits CIMnto

    Private Sub CIVentasContratante_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binds the opccEstadoCivil value list to the EstadoCivil grid column when the form loads.
        EnumData.PopulateValueList("opccEstadoCivil", Grid.Columns("EstadoCivil"))
    End Sub

    Private Sub CIVentasContratante_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' IDObra is compared as a number using the control's Value, while the remaining fields are
        ' compared as strings taken from Text.
        e.Filter.Add("IDObra", FilterOperator.Equal, Me.advIDObra.Value, FilterType.Numeric)
        e.Filter.Add("IdCliente", FilterOperator.Equal, Me.advIDCliente.Text, FilterType.String)
        e.Filter.Add("Piso", FilterOperator.Equal, Me.txtPiso.Text, FilterType.String)
        e.Filter.Add("Letra", FilterOperator.Equal, Me.txtLetra.Text, FilterType.String)
        e.Filter.Add("Edificio", FilterOperator.Equal, Me.txtEdificio.Text, FilterType.String)
        e.Filter.Add("DniContacto", FilterOperator.Equal, Me.txtDniContacto.Text, FilterType.String)
        e.Filter.Add("Telefono", FilterOperator.Equal, Me.txtTelefono.Text, FilterType.String)
        ' Only the buyer description uses a like-match, and only when it is non-empty, so a blank
        ' box adds no condition.
        If Length(Me.txtDescComprador.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescComprador", Me.txtDescComprador.Text))
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        Dim Column As Janus.Windows.GridEX.GridEXColumn

        Column = Me.Grid.ColumnFromPoint

        ' Skips clicks that land outside any column.
        If Not IsNothing(Column) Then

            Dim area As Janus.Windows.GridEX.GridArea
            area = Grid.HitTest
            ' Only data cells and row headers react; other grid areas are ignored.
            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RowHeader Then
                Select Case Column.Key
                    ' CInt raises an error if the row's IDLocal cannot convert to Integer.
                    Case "AbrirFicha" : ObraPromoGeneral.AbrirFichaVenta(CInt(Me.Grid.Value("IDLocal")))
                End Select
            End If
        End If

    End Sub

End Class
