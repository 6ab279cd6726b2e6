' Drives the grid of a shipment maintenance screen: it moves an order's delivery address, opens
' lot or serial-number pickers for the shipped quantity, styles rows by status, and validates and
' propagates quantity edits. An edit passes first through Grid_UpdatingCell, which can revert or
' cancel it, then through Grid_CellUpdated, which keeps CantidadMarca1 and CantidadMarca3 in step
' through FactorConversion, applies the second-unit logic and hands the row to RepartirCantidad or
' ProcesarLineaLote. Option Compare Text makes every string comparison here case-insensitive,
' including the Select Case on column keys.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Engine.BR.Helper
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.DatosGenericos.Helper
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.DatosGenericos
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoExpediciones
    Inherits CIMnto

#Region " Grid "

    ''' <summary>
    ''' Seeds the address picker with the current row's client and address, using 0 when the address
    ''' is null. Nothing is saved unless the dialog returns Ok with a positive address that differs
    ''' from the row's current one. Only then is the sales order header loaded by IDPedido, its
    ''' IDDireccionEnvio overwritten and the header saved.
    ''' </summary>
    Protected Overridable Sub AbrirFormDireccionEnvio()
        Dim f As New frmDireccionEnvio()
        With Grid
            f.mstrIDCliente = .Value(.Columns("IDCliente").Index) & ""
            f.mlngIDDireccion = Nz(.Value(.Columns("IDDireccionEnvio").Index), 0)
            f.ShowDialog()
            If f.mResultado = MsgBoxResult.Ok Then
                Dim mlngIDDireccionEnvio As Integer = f.mlngIDDireccion
                If mlngIDDireccionEnvio > 0 Then
                    If Nz(.Value(.Columns("IDDireccionEnvio").Index), 0) <> mlngIDDireccionEnvio Then
                        Dim dt As DataTable
                        Dim PV As New PedidoVentaCabecera
                        ' The header is read and written as a DataTable, so a missing order simply
                        ' leaves the address unchanged.
                        dt = PV.SelOnPrimaryKey(.Value(.Columns("IDPedido").Index))
                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                            dt.Rows(0).Item("IDDireccionEnvio") = mlngIDDireccionEnvio
                            PV.Update(dt)
                            ' Execute reloads the grid, which moves the current row, so the index
                            ' is kept and restored afterwards. This relies on the reloaded rows
                            ' keeping their order.
                            Dim lngIndex As Integer = Grid.Row
                            Execute()
                            Grid.Row = lngIndex
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' F4 without Shift on the CantidadMarca3 column does the same as that column's button in
    ''' Grid_ColumnButtonClick. The two branches must be kept identical when either one changes.
    ''' </summary>
    Protected Overridable Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        If e.KeyCode() = Keys.F4 And Not e.Shift Then
            If Grid.Col = Grid.Columns("CantidadMarca3").Position Then
                ' Lot-managed articles always get the lot picker; the serial picker is used only
                ' when the article is not lot-managed and serial numbers are mandatory.
                If CBool(Grid.GetValue("GestionStockPorLotes")) Then
                    mLotes.ShowDialog(Grid.GetValue("IDLineaPedido"))
                Else
                    If CBool(Grid.GetValue("NSerieObligatorio")) Then
                        ' The serial picker opens only when CantidadMarca1 holds a value.
                        If Length(Grid.GetValue("CantidadMarca1")) > 0 Then
                            ' A negative quantity is a return. The picker lists serials marked
                            ' Baja from any warehouse, preselects the Baja state and counts exits
                            ' as going to deposit.
                            If Grid.GetValue("CantidadMarca1") < 0 Then
                                mSeries.ValorPorDefectoSeleccionEstado = NSerieEstado.Baja
                                mSeries.Filtro.Clear()
                                mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                                mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.SalidasADeposito
                                mSeries.UsarColumnaSeleccion = True
                                mSeries.FiltroPorAlmacen = False
                            Else
                                ' A positive quantity lists available serials restricted to the
                                ' warehouse. Ordinary lines reserve them for shipment, while
                                ' deposit lines mark them Baja and count the exits as going to
                                ' deposit. With a zero quantity neither branch runs, and the
                                ' picker opens with whatever settings the previous opening left.
                                If Grid.GetValue("CantidadMarca1") > 0 Then
                                    mSeries.Filtro.Clear()
                                    If Grid.GetValue("Deposito") = False Then
                                        mSeries.ValorPorDefectoSeleccionEstado = NSerieEstado.Reservado
                                        mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                        mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.SalidasAExpedicion
                                    Else
                                        mSeries.ValorPorDefectoSeleccionEstado = NSerieEstado.Baja
                                        mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                        mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.SalidasADeposito
                                    End If
                                    mSeries.UsarColumnaSeleccion = True
                                    mSeries.FiltroPorAlmacen = True
                                End If
                            End If
                            mSeries.ShowDialog(Grid.GetValue("IDLineaPedido"))
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Button on the CantidadMarca3 cell. It applies the same lot/serial rules as the F4 handler,
    ''' keyed on the column rather than the grid's current column position.
    ''' </summary>
    Protected Overridable Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        If e.Column.Key = "CantidadMarca3" Then
            If CBool(Grid.GetValue("GestionStockPorLotes")) Then
                mLotes.ShowDialog(Grid.GetValue("IDLineaPedido"))
            Else
                If CBool(Grid.GetValue("NSerieObligatorio")) Then
                    If Length(Grid.GetValue("CantidadMarca1")) > 0 Then
                        If Grid.GetValue("CantidadMarca1") < 0 Then
                            mSeries.ValorPorDefectoSeleccionEstado = NSerieEstado.Baja
                            mSeries.Filtro.Clear()
                            mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                            mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.SalidasADeposito
                            mSeries.UsarColumnaSeleccion = True
                            mSeries.FiltroPorAlmacen = False
                        Else
                            If Grid.GetValue("CantidadMarca1") > 0 Then
                                mSeries.Filtro.Clear()
                                If Grid.GetValue("Deposito") = False Then
                                    mSeries.ValorPorDefectoSeleccionEstado = NSerieEstado.Reservado
                                    mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                    mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.SalidasAExpedicion
                                Else
                                    mSeries.ValorPorDefectoSeleccionEstado = NSerieEstado.Baja
                                    mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                    mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.SalidasADeposito
                                End If
                                mSeries.UsarColumnaSeleccion = True
                                mSeries.FiltroPorAlmacen = True
                            End If
                        End If
                        mSeries.ShowDialog(Grid.GetValue("IDLineaPedido"))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Styles are assigned in order, so InfoCVME overrides NoExpedible when a row is both
    ''' non-expedible and flagged by either of the two info columns.
    ''' </summary>
    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If Not e.Row.Cells.Item("Expedible").Value Then e.Row.RowStyle = Grid.FormatStyles.Item("NoExpedible")
            If CBool(e.Row.Cells.Item("TienePedidoCompra2").Value) Or CBool(e.Row.Cells.Item("EsPedidoVenta3").Value) Then
                e.Row.RowStyle = Grid.FormatStyles.Item("InfoCVME")
            End If
            ' A zero FactorConversion means the two units cannot be converted, and the three
            ' quantity cells get a distinct style to show that.
            If e.Row.Cells.Item("FactorConversion").Value = 0 Then
                e.Row.Cells.Item("CantidadMarca1").FormatStyle = Grid.FormatStyles.Item("FormatoSinFactor")
                e.Row.Cells.Item("CantidadMarca2").FormatStyle = Grid.FormatStyles.Item("FormatoSinFactor")
                e.Row.Cells.Item("CantidadMarca3").FormatStyle = Grid.FormatStyles.Item("FormatoSinFactor")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates an edit before it is committed; setting e.Cancel keeps the old value. For example,
    ''' with Pendiente 10, typing 12 in CantidadMarca1 is rejected unless the user holds the
    ''' AdelantarExpedicion permission.
    ''' </summary>
    Protected Overridable Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Key
            Case "CantidadMarcaFecha2"
                ' An empty date is accepted; only non-empty text that is not a date is refused.
                If Len(e.Value & "") > 0 Then
                    If Not IsDate(e.Value) Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("La Fecha no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Case "CantidadMarca1"
                ' Non-numeric input silently falls back to the cell's initial value instead of
                ' being rejected.
                If Not IsNumeric(e.Value) Then e.Value = e.InitialValue
                Dim lngAExpedir As Double = e.Value
                If Grid.GetValue("Pendiente") < lngAExpedir Then
                    If Not ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf Rules.Rules.TienePermisos, Comunes.PermisoExpedicion.AdelantarExpedicion) Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("La cantidad propuesta supera a la pendiente de expedir.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs after a quantity edit is committed and recalculates the dependent columns on the
    ''' current row.
    ''' </summary>
    Protected Overridable Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "CantidadMarca1" ' Primera magnitud expedible
                ' Derives the purchase-unit quantity, for example 4 units with a factor of 2.5
                ' gives CantidadMarca3 = 10. When the factor is 0, CantidadMarca3 is left as it
                ' was.
                If Grid.GetValue("FactorConversion") <> 0 Then
                    Grid.Value("CantidadMarca3") = Nz(Grid.GetValue("CantidadMarca1"), 0) * Grid.GetValue("FactorConversion")
                End If
                AplicarCambioSegundaUnidad(False, e.Column.Key)
                ' Lines with mandatory serial numbers skip distribution and lot processing here.
                If IsNumeric(Grid.GetValue("CantidadMarca1")) And Not Grid.GetValue("NSerieObligatorio") Then
                    Dim dblValue As Double
                    ' The excess over the pending quantity decides the path. For example, 12
                    ' entered against 10 pending gives 2: answering Yes passes 2 to
                    ' RepartirCantidad, while No processes the whole 12 on this row.
                    dblValue = Grid.GetValue("CantidadMarca1") - Grid.GetValue("Pendiente")
                    If dblValue > 0.0 Then
                        If ExpertisApp.GenerateMessage("La cantidad introducida supera la cantidad pendiente. ¿Desea repartir la cantidad restante?." _
                                   , MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                            RepartirCantidad(dblValue)
                        Else
                            ' A null second magnitude is passed as Nothing rather than 0, so
                            ' ProcesarLineaLote can tell "not entered" from zero.
                            Dim dblMagnitud2 As Double? = Nothing
                            If Not IsDBNull(Grid.GetValue("CantidadMarca2")) Then
                                dblMagnitud2 = CDbl(Grid.GetValue("CantidadMarca2"))
                            End If
                            ProcesarLineaLote(Grid.GetRow(Grid.Row), Nz(Grid.GetValue("CantidadMarca1"), 0), dblMagnitud2)
                        End If
                    Else
                        Dim dblMagnitud2 As Double? = Nothing
                        If Not IsDBNull(Grid.GetValue("CantidadMarca2")) Then
                            dblMagnitud2 = CDbl(Grid.GetValue("CantidadMarca2"))
                        End If
                        ProcesarLineaLote(Grid.GetRow(Grid.Row), Nz(Grid.GetValue("CantidadMarca1"), 0), dblMagnitud2)
                    End If
                End If

            ' A change to the second magnitude reapplies the second-unit logic and reprocesses
            ' lots, passing the first magnitude as Nothing when it is null.
            Case "CantidadMarca2" ' Segunda magnitud expedible
                AplicarCambioSegundaUnidad(False, e.Column.Key)
                If IsNumeric(Grid.GetValue("CantidadMarca2")) And Not Grid.GetValue("NSerieObligatorio") Then
                    Dim dblMagnitud1 As Double? = Nothing
                    If Not IsDBNull(Grid.GetValue("CantidadMarca1")) Then
                        dblMagnitud1 = CDbl(Grid.GetValue("CantidadMarca1"))
                    End If
                    ProcesarLineaLote(Grid.GetRow(Grid.Row), dblMagnitud1, CDbl(Nz(Grid.GetValue("CantidadMarca2"), 0)))
                End If

            ' Inverse of the CantidadMarca1 conversion: 10 purchase units with a factor of 2.5
            ' gives CantidadMarca1 = 4. A zero factor leaves CantidadMarca1 unchanged.
            Case "CantidadMarca3" ' Expedidas segun unidad de compra
                If Grid.GetValue("FactorConversion") <> 0 Then
                    Grid.Value("CantidadMarca1") = Nz(Grid.GetValue("CantidadMarca3"), 0) / Grid.GetValue("FactorConversion")
                End If
                ' Unlike the other two branches, this one passes a null second magnitude as 0
                ' rather than Nothing. It also runs even when serial numbers are mandatory.
                ProcesarLineaLote(Grid.GetRow(Grid.Row), Nz(Grid.GetValue("CantidadMarca1"), 0), CDbl(Nz(Grid.GetValue("CantidadMarca2"), 0)))
        End Select
    End Sub
#End Region

End Class
