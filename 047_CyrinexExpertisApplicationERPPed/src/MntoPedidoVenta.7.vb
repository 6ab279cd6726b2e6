' Event handlers of the sales-order form keep the order header and its line grid in step. A change
' to the header discount or to the payment condition is pushed into each grid row whose Especial
' column is false or null. Each such row goes through a line business rule that gets a
' BusinessData copy of that row plus the header row, and every column of the result is written
' back into the grid row. Record-state changes and validation of the customer, payment condition
' and payment form reload grid defaults. The other handlers filter lookups by customer, cap the
' prompt-payment discount, open a linked purchase order and set the order number back to read-only
' on cancel. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.UI.DataBindHelper
Imports Cyrinex.Expertis.Engine.BusinessData
Imports Cyrinex.Expertis.Engine.DataAccessManager
Imports Cyrinex.Expertis.Engine.EstructuraAcceso
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.Mensajes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CommonDialogs
Imports Cyrinex.Expertis.Application.ERP.DispoA.PosicionamientoP
Imports Cyrinex.Expertis.Engine.UI.MaskConstants
Imports Cyrinex.Expertis.Application.ERP.Disponibilidad
Imports System.Drawing
Imports Cyrinex.Expertis.Business.General.Cliente
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoPedidoVenta
    Inherits SimpleMnto

#Region " InitializeComponent "

#End Region

#Region " Secuencia de de detalle "
    '0
    Protected Overridable Sub txtDtoPedido_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtoPedido.Validated
        ' Nothing is recalculated while the record is being deleted.
        If RecordsState = UI.RecordsState.Deleting Then Exit Sub
        ' On a new record the three amount boxes are reset to zero before the lines are reworked.
        If RecordsState = UI.RecordsState.AddNew Then
            txtImporte.Text = 0
            txtImporteA.Text = 0
            txtImporteB.Text = 0
        End If
        If Not gridLineaPedido.DataSource Is Nothing AndAlso CType(gridLineaPedido.DataSource, DataTable).Rows.Count > 0 Then
            Dim row As DataRow
            Dim buslinea As PedidoVentaLinea
            Dim bdLinea As BusinessData
            Dim bd As BusinessData
            Dim column As DataColumn
            buslinea = New PedidoVentaLinea()
            ' The header row is wrapped once and passed to every rule call as context for the line
            ' being recalculated.
            bdLinea = New BusinessData(CurrentRow)
            ' The Or union selects rows where Especial is False or null, so rows marked as special
            ' keep their own discount; the filter is composed into an ADO expression for
            ' DataTable.Select.
            Dim deslinFilter As New Filter(FilterUnionOperator.Or)
            deslinFilter.Add(New BooleanFilterItem("Especial", False))
            deslinFilter.Add(New IsNullFilterItem("Especial", True))
            Dim rows() As DataRow = CType(gridLineaPedido.DataSource, DataTable).Select(deslinFilter.Compose(New AdoFilterComposer))

            For Each row In rows
                bd = New BusinessData(row)
                ' The rule returns a new BusinessData that replaces bd; the grid row itself is not
                ' changed until the column copy below.
                bd = buslinea.ApplyBusinessRule("Dto", Nz(txtDtoPedido.Value, 0), bd, bdLinea)
                ' Copying every column back puts all values recalculated by the rule into the
                ' grid's table, not just Dto.
                For Each column In row.Table.Columns
                    row(column.ColumnName) = bd(column.ColumnName)
                Next
            Next
        End If
    End Sub
    '2
    Protected Overridable Sub advIDCondicionPago_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDCondicionPago.SelectionChanged
        ' Calculo el decuento Pronto Pago
        If RecordsState = UI.RecordsState.Deleting Then Exit Sub
        ' Only the first selected row of the lookup is read.
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            If Not gridLineaPedido.DataSource Is Nothing AndAlso CType(gridLineaPedido.DataSource, DataTable).Rows.Count > 0 Then
                Dim row As DataRow
                Dim buslinea As PedidoVentaLinea
                Dim bdLinea As BusinessData
                Dim bd As BusinessData
                Dim column As DataColumn
                Dim valor As Double
                buslinea = New PedidoVentaLinea()
                bdLinea = New BusinessData(CurrentRow)
                Dim deslinFilter As New Filter(FilterUnionOperator.Or)
                deslinFilter.Add(New BooleanFilterItem("Especial", False))
                deslinFilter.Add(New IsNullFilterItem("Especial", True))
                Dim rows() As DataRow = CType(gridLineaPedido.DataSource, DataTable).Select(deslinFilter.Compose(New AdoFilterComposer))

                For Each row In rows
                    bd = New BusinessData(row)
                    ' valor starts at 0 and is only set when the condition's DtoProntoPago is
                    ' non-zero, so a condition with 2 applies 2 to each line, while one with 0 or
                    ' null applies 0.
                    If Nz(e.Selected.Rows(0).Item("DtoProntoPago"), 0) <> 0 Then
                        valor = CType(e.Selected.Rows(0).Item("DtoProntoPago"), Double)
                    End If
                    bd = buslinea.ApplyBusinessRule("DtoProntoPago", valor, bd, bdLinea)
                    For Each column In row.Table.Columns
                        row(column.ColumnName) = bd(column.ColumnName)
                    Next
                Next
            End If
        End If

    End Sub
    '3
    Protected Overridable Sub tvwCompraVenta_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvwCompraVenta.DoubleClick
        ' Permite abrir el pedido de compra
        If tvwCompraVenta.GetNodeCount(True) > 0 Then
            If Not tvwCompraVenta.SelectedNode Is Nothing Then
                ' Tag must hold a value convertible to Int32, or the conversion throws.
                If tvwCompraVenta.SelectedNode.ImageIndex = 0 Then ' Es relación de pedidos de compra
                    CargarMantenimientoPedidoCompra(CType(tvwCompraVenta.SelectedNode.Tag, Int32))
                End If
            End If
        End If
    End Sub
    Protected Overridable Sub CargarMantenimientoPedidoCompra(ByVal IDPedido As Int32)

        ' Opens the form registered as "MPEDC", filtered to the one purchase order with that
        ' IDPedido.
        ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", IDPedido))
    End Sub
    '4
    Protected Overridable Sub MntoPedidoVenta_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        ' Runs the same default refresh as the customer, payment-condition and payment-form
        ' validation handlers below.
        Me.LoadGridDefaultValues()
    End Sub
    '5
    Protected Overridable Sub advIDCliente_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDCliente.SelectionChanged
        ' The message only informs; the change goes ahead, and it appears only when the new
        ' customer differs from the stored one and the grid already has lines.
        If AreDifferents(advIDCliente.Value, CurrentRow.Item("IDCliente")) AndAlso gridLineaPedido.RowCount > 0 Then
            ExpertisApp.GenerateMessage("La modificación del cliente no afectará a la información de las líneas")
        End If
    End Sub
    '6
    Protected Overridable Sub advIDCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDCliente.Validated
        Me.LoadGridDefaultValues()
    End Sub
    '7
    Protected Overridable Sub advIDCondicionPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDCondicionPago.Validated
        Me.LoadGridDefaultValues()
    End Sub
    '8
    Protected Overridable Sub advIDFormaPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDFormaPago.Validated
        Me.LoadGridDefaultValues()
    End Sub
    '9
    Protected Overridable Sub txtDtoProntoPago_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDtoProntoPago.Validating
        ' Exactly 100 is accepted; anything above cancels validation, which keeps focus on the box
        ' until the value is corrected.
        If txtDtoProntoPago.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub
    '10
    Protected Overridable Sub AdvIDClienteDistribuidor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDClienteDistribuidor.SetPredefinedFilter

        ' With no customer entered, no filter is added and the distributor lookup lists every
        ' record.
        If Length(advIDCliente.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDCliente", advIDCliente.Value))
        End If

    End Sub
    '11
    Protected Overridable Sub MntoPedidoVenta_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        ' After a cancel the order number can no longer be edited.
        txtNPedido.ReadOnly = True
    End Sub
    '12
    Private Sub AdvBancoCliente_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvBancoCliente.SetPredefinedFilter
        ' This filter is added every time, using the customer box's Text, even when that text is
        ' empty.
        e.Filter.Add("IDCliente", FilterOperator.Equal, advIDCliente.Text)
    End Sub

#End Region

End Class
