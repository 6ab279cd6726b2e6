' Reacts to header-field events on the purchase-order maintenance form. Validating the supplier,
' payment condition or payment method, or any change of record state, reruns LoadDefaultValues.
' Choosing a payment condition pushes its prompt-payment discount into the order lines through the
' line business rules. Changing the supplier on an order that has lines shows a notice. Once
' mblnValidatingProv is set, ValidarCambioProveedor stops warning. Option Compare Text makes the
' supplier comparison case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX
Imports System.ComponentModel

Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "

#End Region

    Private Sub fwiCondPago_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiCondPago.SelectionChanged
        ' Ignore selections while the record state is Unknown.
        If RecordsState = Engine.UI.RecordsState.Unknown Then Exit Sub
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            If Not jngLineaPedido.DataSource Is Nothing AndAlso CType(jngLineaPedido.DataSource, DataTable).Rows.Count > 0 Then
                Dim businessHelper As New PedidoCompraLinea
                Dim pedidoRowVariable As New BusinessData(CurrentRow)
                Dim filter As New Cyrinex.Expertis.Engine.Filter
                Dim lineaRowVariable As BusinessData
                Dim lineaRow As DataRow
                Dim valorDtoProntoPago As Double

                ' Only lines with Especial = False receive the discount, so special lines keep
                ' their own values.
                filter.Add(New BooleanFilterItem("Especial", False))
                For Each lineaRow In CType(jngLineaPedido.DataSource, DataTable).Select(filter.Compose(New AdoFilterComposer))
                    lineaRowVariable = New BusinessData(lineaRow)
                    ' valorDtoProntoPago starts at 0 and is set only for a nonzero discount. A
                    ' condition with a null or zero discount therefore applies 0 to each line.
                    If Nz(e.Selected.Rows(0)("DtoProntoPago"), 0) <> 0 Then
                        valorDtoProntoPago = CDbl(e.Selected.Rows(0)("DtoProntoPago"))
                    End If
                    ' The rule works from both the line and the order header and returns the
                    ' recalculated line data.
                    lineaRowVariable = businessHelper.ApplyBusinessRule("DtoProntoPago", valorDtoProntoPago, lineaRowVariable, pedidoRowVariable)
                    ' Copy every column back into the grid's own DataRow so the grid shows the
                    ' recalculated values.
                    For Each dc As DataColumn In lineaRow.Table.Columns
                        lineaRow(dc.ColumnName) = lineaRowVariable(dc.ColumnName)
                    Next
                Next
            End If
        End If
    End Sub

    Private Sub fwiIdProveedor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIdProveedor.Validated
        LoadDefaultValues()
    End Sub

    Private Sub MntoPedidoCompra_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        LoadDefaultValues()
    End Sub

    Private Sub fwiCondPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCondPago.Validated
        LoadDefaultValues()
    End Sub

    Private Sub fwiFormaPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFormaPago.Validated
        LoadDefaultValues()
    End Sub

    Private Sub NtbDtoProntoPago_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles NtbDtoProntoPago.Validating
        ' Anything above 100 cancels validation and keeps focus in the field. Exactly 100 is
        ' accepted.
        If NtbDtoProntoPago.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub ValidarCambioProveedor()
        ' Checks only when the order already has a supplier. Appending String.Empty lets null
        ' values compare as empty text. The message is informational, and the lines are left
        ' unchanged.
        If Length(CurrentRow("IDProveedor")) > 0 AndAlso Not mblnValidatingProv Then
            If fwiIdProveedor.Value & String.Empty <> CurrentRow("IDProveedor") & String.Empty AndAlso jngLineaPedido.RowCount > 0 Then
                ExpertisApp.GenerateMessage("La modificación del proveedor no afectará a la información de las líneas")
            End If
        End If
    End Sub

    Private Sub fwiIdProveedor_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdProveedor.SelectionChanged
        ValidarCambioProveedor()
        ' Setting the flag stops the Validating event that follows this selection from warning a
        ' second time.
        mblnValidatingProv = True
    End Sub

    Private Sub fwiIdProveedor_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiIdProveedor.Validating
        ValidarCambioProveedor()
    End Sub

    Private Sub jngLineaPedido_CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles jngLineaPedido.CellUpdated
        Select Case e.Column.Key
            Case "IDArticulo"
                ' A pending MDatArt with an IDArticulo overwrites the edited cell. MDatArt is then
                ' cleared so it is applied only once.
                If Not MDatArt Is Nothing AndAlso Length(MDatArt.IDArticulo) > 0 Then
                    jngLineaPedido.SetValue("IDArticulo", MDatArt.IDArticulo)
                    MDatArt = Nothing
                End If
        End Select
    End Sub

End Class
