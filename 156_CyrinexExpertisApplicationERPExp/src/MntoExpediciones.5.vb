' Handles the shipment grid of pending order lines: validating, marking and unmarking rows,
' spreading a quantity over related lines, and building the search filter. Option Compare Text
' makes string comparisons in this file case-insensitive, including the line-id comparison in
' RepartirCantidad. The handlers share flags on the partial class. BlnMarcandoAll swaps per-row
' messages for error flags that AllRecordChecked turns into one summary. BlnRepartiendo stops the
' check handler from overwriting quantities that RepartirCantidad supplies. Lots and serial
' numbers held in mLotes and mSeries are keyed by IDLineaPedido and dropped when a row leaves the
' marked state.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosCalculo
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Engine.Formularios
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports System.Data, System.Windows.Forms

Partial Public Class MntoExpediciones
  Inherits CIMnto

  ''' <summary>
  ''' Plain data holder of four public fields with no logic of its own.
  ''' </summary>
  Protected Class AccionGenerarAlbaranInfo
    Public IDTipoAlbaran As String
    Public Sistema As Boolean
    Public IDParametro As String
    Public Text As String
  End Class

  ''' <summary>
  ''' When the row is in the Unchecked state it is validated and its marked quantities are filled.
  ''' When it is in the Checked state, its lots or serial numbers and its quantities are cleared.
  ''' </summary>
  Protected Overridable Sub Grid_CheckingRecord(ByVal sender As Object, ByVal e As Engine.UI.CheckingEventArgs) Handles Grid.CheckingRecord

    If e.CheckState = CheckStates.Unchecked Then
      ' Checks run in a fixed order: blocked customer, then inactive article, then blocked
      ' warehouse. The first failure cancels the check and exits. During mark-all, the failure
      ' only raises a flag so AllRecordChecked can show a single message.
      If CBool(e.Row.Cells("Bloqueado").Value) Then
        If Not BlnMarcandoAll Then
          ExpertisApp.GenerateMessage("El Cliente está Bloqueado.")
        Else
          BlnErrorClie = True
        End If
        e.Cancel = True
        Exit Sub
      End If
      If Not e.Row.Cells("Activo").Value Then
        If Not BlnMarcandoAll Then
          ExpertisApp.GenerateMessage("El estado del Artículo no está disponible.")
        Else
          BlnErrorArtClie = True
        End If
        e.Cancel = True
        Exit Sub
      End If
      If CBool(e.Row.Cells("BloqueadoAlmacen").Value) Then
        If Not BlnMarcandoAll Then
          ExpertisApp.GenerateMessage("El Almacén del Artículo está Bloqueado.")
        Else
          BlnErrorAlm = True
        End If
        e.Cancel = True
        Exit Sub
      End If
      ' The delivery date is stored in CantidadMarcaFecha2 while the row is marked and reset to
      ' DBNull when it is unmarked.
      e.Row.Cells("CantidadMarcaFecha2").Value = e.Row.Cells("FechaEntrega").Value

      ' RepartirCantidad sets BlnRepartiendo while it passes its own amounts to ProcesarLinea.
      ' Copying the full pending quantities here would override those amounts.
      If Not BlnRepartiendo Then
        e.Row.Cells("CantidadMarca1").Value = e.Row.Cells("Pendiente").Value
        e.Row.Cells("CantidadMarca2").Value = e.Row.Cells("QPendiente2").Value
        e.Row.Cells("CantidadMarca3").Value = e.Row.Cells("PendientexFactor").Value
      End If
    End If
    If e.CheckState = CheckStates.Checked Then
      ' Lot-managed lines release their lots. Other lines release serial numbers, but only when a
      ' serial number is mandatory.
      If CBool(e.Row.Cells("GestionStockPorLotes").Value) Then
        Dim dv As DataTable
        dv = mLotes.LoteCollection.GetDataTable(CStr(e.Row.Cells("IDLineaPedido").Value))
        ' For each lot row with an IDOperacionPlan, the plan operations whose NOperacionPlan
        ' matches it are deleted before the lot entry itself is removed.
        If Not dv Is Nothing AndAlso dv.Columns.Contains("IDOperacionPlan") AndAlso dv.Rows.Count > 0 Then
          'SI la línea ya tenía lotes, se debe eliminar IDOperacionPlan
          Dim operacionPlan As New BdgOperacionPlan
          Dim row As DataRow
          Dim ficheroDeLíneas As DataTable
          For Each row In dv.Select()
            If Length(row("IDOperacionPlan")) > 0 Then
              ficheroDeLíneas = operacionPlan.Filter(New FilterItem("NOperacionPlan", FilterOperator.Equal, row("IDOperacionPlan")))
              operacionPlan.Delete(ficheroDeLíneas)
            End If
          Next
        End If
        mLotes.LoteCollection.RemoveAt(e.Row.Cells("IDLineaPedido").Value)
      Else
        If CBool(e.Row.Cells("NSerieObligatorio").Value) Then
          mSeries.SerieCollection.RemoveAt(e.Row.Cells("IDLineaPedido").Value)
        End If
      End If
      e.Row.Cells("CantidadMarcaFecha2").Value = DBNull.Value
      If Not BlnRepartiendo Then
        e.Row.Cells("CantidadMarca1").Value = 0
        e.Row.Cells("CantidadMarca2").Value = 0
        e.Row.Cells("CantidadMarca3").Value = 0
      End If
    End If

  End Sub

#Region " Condiciones particulares a las líneas "

  ''' <summary>
  ''' Spreads QARepartir over the other grid lines with the same article, warehouse and customer,
  ''' earliest delivery date first. Any remainder goes to the entry row on top of its own pending
  ''' quantity. For example, with 15 to spread and other lines pending 4 and 8, those lines get 4
  ''' and 8. The entry row then gets its Pendiente plus 3. A quantity of zero or less changes
  ''' nothing.
  ''' </summary>
  Protected Overridable Sub RepartirCantidad(ByVal QARepartir As Double)
    BlnRepartiendo = True

    Dim rowEntrada As GridEXRow = Grid.GetRow
    Dim PendienteAnotacion As Double
    If QARepartir > 0 Then
      Dim dv As New DataView(CType(Grid.DataSource, DataTable))
      Dim f As New Filter
      f.Add(New StringFilterItem("IDArticulo", rowEntrada.Cells("IDArticulo").Value))
      f.Add(New StringFilterItem("IDAlmacen", rowEntrada.Cells("IDAlmacen").Value))
      f.Add(New StringFilterItem("IDCliente", rowEntrada.Cells("IDCliente").Value))
      dv.RowFilter = f.Compose(New AdoFilterComposer)

      dv.Sort = "FechaEntrega"

      For Each row As DataRowView In dv
        PendienteAnotacion = 0

        ' The entry row is skipped here and processed last, once the remainder is known.
        If row.Row("IDLineaPedido") <> rowEntrada.Cells("IDLineaPedido").Value Then
          ' Find moves the grid's current row, so the GetRow call that follows returns the matched
          ' line. A line not found in the grid receives nothing.
          If Grid.Find(Grid.Columns("IDLineaPedido"), Janus.Windows.GridEX.ConditionOperator.Equal, row.Row("IDLineaPedido"), -1, 1) Then

            ' Each line takes at most its own Pendiente. With 10 left and Pendiente 4, the line
            ' gets 4 and 6 remain. With 3 left, it gets 3 and nothing remains.
            If QARepartir > row.Row("Pendiente") Then
              QARepartir = QARepartir - row.Row("Pendiente")
              PendienteAnotacion = row.Row("Pendiente")
            Else
              PendienteAnotacion = QARepartir
              QARepartir = 0
            End If
            If PendienteAnotacion > 0 Then
              Dim rowLinea As GridEXRow = Grid.GetRow
              Grid.CheckRecord(rowLinea)
              ProcesarLinea(rowLinea, PendienteAnotacion)
            End If
          End If
        End If
      Next
      ProcesarLinea(rowEntrada, rowEntrada.Cells("Pendiente").Value + QARepartir)
      ' Restores the entry row as the current row, because the Find calls moved the selection.
      Grid.Row = rowEntrada.Position
    End If

    BlnRepartiendo = False
  End Sub

  Protected Overridable Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
    ' Limits the counter lookup to counters of this form's entity.
    e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, FwEntidad))
  End Sub

  Protected Overridable Sub AdvIDAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDAlmacen.SetPredefinedFilter
    ' Only active warehouses are offered in the warehouse lookup.
    e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
  End Sub

  Private Sub cbxConfirmado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxConfirmado.TextChanged
    mblnFiltroDepositoPendiente = True
  End Sub
#End Region

#Region " Filtros "
  ''' <summary>
  ''' After the base clearing and InitFilterCriteria, the two date boxes are emptied through their
  ''' text boxes.
  ''' </summary>
  Protected Overrides Sub OnFilterClearing(ByVal e As EventArgs)
    MyBase.OnFilterClearing(e)
    InitFilterCriteria()
    Me.cbxFechaDesde.TextBox.Clear()
    Me.cbxFechaHasta.TextBox.Clear()
  End Sub

  ''' <summary>
  ''' Turns the search controls into filter items. The notice and preparation null tests depend on
  ''' the mblnAviso and mblnPreparacion flags.
  ''' </summary>
  Protected Overridable Sub MntoExpediciones_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

    If mblnAviso Then
      e.Filter.Add(New IsNullFilterItem("FechaAviso", False))
    End If
    If mblnPreparacion Then
      e.Filter.Add(New IsNullFilterItem("FechaPreparacion", False))
    End If
    e.Filter.Add("IDCliente", FilterOperator.Equal, AdvIDCliente.Text, Cyrinex.Expertis.Engine.FilterType.String)
    e.Filter.Add("IdArticulo", FilterOperator.Equal, AdvIDArticulo.Text, Cyrinex.Expertis.Engine.FilterType.String)
    e.Filter.Add("RefCliente", FilterOperator.Equal, AdvRefCliente.Text, Cyrinex.Expertis.Engine.FilterType.String)
    e.Filter.Add("IDAlmacen", FilterOperator.Equal, AdvIDAlmacen.Text, Cyrinex.Expertis.Engine.FilterType.String)

    ' The order-number range is compared as strings, so the bounds follow text ordering rather
    ' than numeric ordering.
    e.Filter.Add("NPedido", FilterOperator.GreaterThanOrEqual, AdvPedidoDesde.Text, Cyrinex.Expertis.Engine.FilterType.String)
    e.Filter.Add("NPedido", FilterOperator.LessThanOrEqual, AdvPedidoHasta.Text, Cyrinex.Expertis.Engine.FilterType.String)

    e.Filter.Add("FechaEntrega", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, Cyrinex.Expertis.Engine.FilterType.Date)
    e.Filter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, Cyrinex.Expertis.Engine.FilterType.Date)

    'Filtrar por Pendiente
    e.Filter.Add("Pendiente", FilterOperator.GreaterThan, txtPendiente.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)

    'Filtrar por Estado
    e.Filter.Add("Estado", FilterOperator.Equal, cbxEstado.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    'Filtrar por EstadoCerrado
    e.Filter.Add("Estado", FilterOperator.NotEqual, cbxEstadoCerrado.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    ' Together with the previous item, this excludes the states chosen in the closed and served
    ' combos.
    e.Filter.Add("Estado", FilterOperator.NotEqual, cbxEstadoServido.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)

    'Filtrar por Confirmados
    If Me.cbxConfirmado.Value <> enumBoolean.TODOS Then
      e.Filter.Add("Confirmado", FilterOperator.Equal, Me.cbxConfirmado.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    End If

    'Filtrar por Artículos por Lote
    If Me.cbxArticuloPorLotes.Value <> enumBoolean.TODOS Then
      e.Filter.Add("GestionStockPorLotes", FilterOperator.Equal, Me.cbxArticuloPorLotes.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    End If

    'Filtrar por Números de Serie
    If Me.cbxNSerie.Value <> enumBoolean.TODOS Then
      e.Filter.Add("NSerieObligatorio", FilterOperator.Equal, Me.cbxNSerie.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    End If

    'Filtrar por Artículos Expedibles
    If Me.cbxExpedible.Value <> enumBoolean.TODOS Then
      e.Filter.Add("Expedible", FilterOperator.Equal, Me.cbxExpedible.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    End If

    'Filtrar por Deposito
    If Me.cbxDeposito.Value <> enumBoolean.TODOS Then
      e.Filter.Add("Deposito", FilterOperator.Equal, Me.cbxDeposito.Value, Cyrinex.Expertis.Engine.FilterType.Boolean)
    End If

    'Filtrar por Clientes Distribuidores
    If Me.cbxDistribucion.Value <> enumBoolean.TODOS Then
      ' The boolean combo is negated and passed as the flag of a null test on
      ' IDClienteDistribuidor, rather than compared as a value.
      e.Filter.Add(New IsNullFilterItem("IDClienteDistribuidor", Not CBool(Me.cbxDistribucion.Value)))
    End If

    e.Filter.Add("IDClienteDistribuidor", FilterOperator.Equal, Me.AdvIDClienteDistribuidor.Value, Cyrinex.Expertis.Engine.FilterType.String)

    e.Filter.Add("IDCentroGestion", FilterOperator.Equal, AdvCentroGestion.Value)
  End Sub

  ''' <summary>
  ''' Proposes a lot quantity equal to the first marked quantity times the line's Factor. For
  ''' example, 5 marked with Factor 12 gives 60. A non-numeric mark counts as 0.
  ''' </summary>
  Protected Overridable Sub mLotes_ShowLotesDialog(ByVal sender As Object, ByVal e As ShowDialogEventArgs) Handles mLotes.ShowLotesDialog
    Dim Factor As Double = Grid.Value("Factor")
    Dim CantidadG1 As Double
    If IsNumeric(Grid.Value("CantidadMarca1")) Then
      CantidadG1 = Grid.Value("CantidadMarca1")
    End If
    e.Desglose.Cantidad = CantidadG1 * Factor
  End Sub

  ''' <summary>
  ''' Starts mark-all mode so per-row errors are collected instead of shown. On a Check action,
  ''' MBlnQuestion copies the lot-distribution checkbox.
  ''' </summary>
  Protected Overridable Sub MntoExpediciones_CheckingAllRecord(ByVal sender As Object, ByVal e As Engine.UI.CheckingAllEventArgs) Handles Me.CheckingAllRecord
    BlnMarcandoAll = True
    If e.CheckAction = CheckAction.Check Then
      If ChkRepartoLotes.Checked Then
        MBlnQuestion = True
      Else
        MBlnQuestion = False
      End If
    End If
  End Sub

  ''' <summary>
  ''' Ends mark-all mode and joins the raised error flags into one list, resetting each flag as it
  ''' goes. With all three raised, the list reads "Clientes, Articulo - Cliente o Almacenes". The
  ''' list and a line break are passed as arguments to the message text.
  ''' </summary>
  Protected Overridable Sub MntoExpediciones_AllRecordChecked(ByVal sender As Object, ByVal e As Engine.UI.AllCheckedEventArgs) Handles Me.AllRecordChecked
    BlnMarcandoAll = False
    Dim Mensaje As String
    If BlnErrorClie Then
      Mensaje = "Clientes"
      BlnErrorClie = False
    End If
    If BlnErrorArtClie Then
      If Len(Mensaje) > 0 Then
        Mensaje = Mensaje & ", "
      End If
      Mensaje = Mensaje & "Articulo - Cliente"
      BlnErrorArtClie = False
    End If
    If BlnErrorAlm Then
      If Len(Mensaje) > 0 Then
        Mensaje = Mensaje & " o "
      End If
      Mensaje = Mensaje & "Almacenes"
      BlnErrorAlm = False
    End If
    If Len(Mensaje) > 0 Then
      ExpertisApp.GenerateMessage("Existen pedidos con:| Bloqueados.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Mensaje, vbNewLine)
    End If
  End Sub

  ''' <summary>
  ''' A chosen year limits both order-number lookups to orders whose FechaPedido falls in that year.
  ''' An empty year removes the restriction.
  ''' </summary>
  Protected Overridable Sub cbxAño_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAño.ValueChanged
    If Length(Me.cbxAño.Value) > 0 Then
      Dim filtro As Filter
      filtro = New Filter
      filtro.Add("YEAR(FechaPedido)", Me.cbxAño.Value)
      AdvPedidoDesde.PredefinedFilter = filtro
      AdvPedidoHasta.PredefinedFilter = filtro
    Else
      AdvPedidoDesde.PredefinedFilter = Nothing
      AdvPedidoHasta.PredefinedFilter = Nothing
    End If
  End Sub
#End Region
End Class
