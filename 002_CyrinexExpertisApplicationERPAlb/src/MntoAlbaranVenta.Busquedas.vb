
' The searches the note's screen opens by code (EVENTS.md): the deposit warehouses, the customer's
' shipping and invoicing addresses, and the lines of the customer's commercial quotes.
Partial Public Class MntoAlbaranVenta

    ''' <summary>Only deposit warehouses can be the note's deposit warehouse.</summary>
    Private Sub AdvAlmacenDeposito_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvAlmacenDeposito.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Deposito", True))
    End Sub

    ''' <summary>The shipping addresses of the note's customer.</summary>
    Private Sub AdvSearchDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvSearchDireccion.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", Me.AdvIDCliente.Text))
        e.Filter.Add(New BooleanFilterItem("Envio", True))
    End Sub

    ''' <summary>The address chosen becomes the note's shipping address.</summary>
    Private Sub AdvSearchDireccion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvSearchDireccion.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.advIDDireccionEnvio.Text = e.Selected.Rows(0)("IDDireccion")
            Me.RecordsState = RecordsState.Modified
        End If
    End Sub

    ''' <summary>The invoicing addresses of the note's customer.</summary>
    Private Sub AdvSearchDireccionFactura_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvSearchDireccionFactura.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", Me.AdvIDCliente.Text))
        e.Filter.Add(New BooleanFilterItem("Factura", True))
    End Sub

    ''' <summary>The address chosen becomes the note's invoicing address.</summary>
    Private Sub AdvSearchDireccionFactura_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvSearchDireccionFactura.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.AdvDirecFra.Value = e.Selected.Rows(0)("IDDireccion")
            Me.RecordsState = RecordsState.Modified
        End If
    End Sub

    ''' <summary>The quote lines of the note's customer.</summary>
    Private Sub AdvOfertaComercial_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvOfertaComercial.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", Me.AdvIDCliente.Text))
    End Sub

    ''' <summary>The quote line chosen is the one the current note line serves (its quote number and quote line).</summary>
    Private Sub AdvOfertaComercial_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvOfertaComercial.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Dim sel As DataRow = e.Selected.Rows(0)
            Me.GridLineaAlbaran.SetValue("NumOferta", sel("NumOferta"))
            If sel.Table.Columns.Contains("IDLineaOfertaDetalle") AndAlso Me.GridLineaAlbaran.RootTable.Columns.Contains("IDLineaOfertaDetalle") Then
                Me.GridLineaAlbaran.SetValue("IDLineaOfertaDetalle", sel("IDLineaOfertaDetalle"))
            End If
        End If
    End Sub

End Class
