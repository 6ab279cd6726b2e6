' Drives a query form over sales order lines being prepared for shipment: the user filters lines,
' ticks them, and then confirms them, cancels their confirmation or closes them through
' PedidoVentaLinea, after which the grid is unticked and the query re-run. On load the form fills
' its enum pickers, registers toolbar and grid actions and sets the default hidden criteria; those
' defaults feed the query filter and are restored whenever the filter is cleared. Ticking a row is
' checked against client, item-for-client and warehouse blocks. During a tick-all, per-row
' messages are held back in shared flags and then reported once when the tick-all ends. Option
' Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

''' <summary>
''' Query form for preparing shipments; its toolbar and grid actions all work on the ticked or
''' current rows of Grid.
''' </summary>
Public Class ConsPrepararExp
    ''' <summary>
    ''' True only between CheckingAllRecord and AllRecordChecked; while set, Grid_CheckingRecord
    ''' records a block in a flag instead of showing a message for each row.
    ''' </summary>
    Private BlnMarcandoAll As Boolean = False
    ''' <summary>
    ''' Set when a tick-all met at least one blocked client; read and reset in AllRecordChecked.
    ''' </summary>
    Private BlnErrorClie As Boolean = False
    ''' <summary>
    ''' Set when a tick-all met at least one item blocked for its client; read and reset in
    ''' AllRecordChecked.
    ''' </summary>
    Private BlnErrorArtClie As Boolean = False
    ''' <summary>
    ''' Set when a tick-all met at least one blocked warehouse; read and reset in AllRecordChecked.
    ''' </summary>
    Private BlnErrorAlm As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' The pending-quantity upper bound starts with no value rather than a number.
        FwiPendiente.Value = DBNull.Value

    End Sub

    Private Sub ConsPrepararExp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skips setup while the form is hosted in the designer, where enum loading, actions and
        ' the year list would run without a running application.
        If Me.DesignMode = False Then
            Me.LoadEnums()
            Me.LoadToolbarActions()
            Me.LoadGridActions()
            Me.InitFilterCriteria()

            CommonMembers.RellenarComboAños(Me.cbxAño)

        End If
    End Sub
#Region " Definición de las acciones de toolbar "
    Private Sub LoadToolbarActions()
        With Me.FormActions
            'Cerrar Gestionar Expediciones
            Me.FormActions.Add("Confirmar la expedición", AddressOf Me.ConfirmarExpedicion, ExpertisApp.GetIcon("check2.ico", Nothing))
            '' Cancelar Gestionar Expediciones
            Me.FormActions.Add("Anular la confirmación", AddressOf Me.AnularConfirmaciones, ExpertisApp.GetIcon("delete2.ico", Nothing))
            '' Cambiar Gestionar Expediciones
            Me.FormActions.Add("Cerrar Lineas", AddressOf Me.CambiarDeEstado, ExpertisApp.GetIcon("replace2.ico", Nothing))
        End With
    End Sub

    Private Sub LoadGridActions()
        With Me.Grid.Actions
            .Add("Ver Pedido", AddressOf Me.VerPedido, ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))
            .Add("Ver Disponibilidad", AddressOf Me.VerDisponibilidad, ExpertisApp.GetIcon("xDisponibilidad.ico", Nothing))
        End With
    End Sub
    Private Sub LoadEnums()
        Me.fwiExpedible.DataSource = New EnumData("enumBoolean")
        Me.FwiEstado.DataSource = New EnumData("enumpvlEstado")
        Me.FwiEstadoCerrado.DataSource = New EnumData("enumpvlEstado")
        Me.FwiEstadoServido.DataSource = New EnumData("enumpvlEstado")
        ' Fills the grid's Estado column from the same enum as the state pickers, so the column
        ' shows state names rather than raw numbers.
        EnumData.PopulateValueList("enumpvlEstado", Me.Grid.Columns("Estado"))
        Me.FwiConfirmado.DataSource = New EnumData("enumBoolean")
    End Sub


#End Region

#Region " Asignación de criterios de filtrado predeterminados "
    Private Sub InitFilterCriteria()
        ' Hidden defaults used by QueryExecuting: lines in state 3 or 2 are excluded, only lines
        ' with pending quantity above 0 are shown, and only unconfirmed lines appear. With these
        ' defaults, a line that is confirmed or closed to state 3 drops out of the list on the
        ' next Execute.
        Me.FwiEstadoCerrado.Value = 3
        Me.FwiEstadoServido.Value = 2
        Me.FwiPendientePred.Value = 0
        Me.FwiConfirmado.Value = enumBoolean.Falso
        ' Ninguno means the Expedible condition is left out of the query altogether.
        Me.fwiExpedible.Value = enumBoolean.Ninguno
    End Sub
#End Region

#Region " Confirmar Expediciones / Anular Confirmaciones "
    ''' <summary>
    ''' Sends the ticked rows as one table to PedidoVentaLinea.ConfirmarExpedicion, then unticks and
    ''' re-runs the query so the list reflects the new state. If the grid has no data source,
    ''' nothing happens and no message is shown.
    ''' </summary>
    Private Sub ConfirmarExpedicion()
        If Not Me.Grid.DataSource Is Nothing Then
            Dim tb As DataTable = Me.CheckedRecords

            If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim oBE As New PedidoVentaLinea
                oBE.ConfirmarExpedicion(tb)

                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Las lineas han sido confirmadas correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Grid.UnCheckAllRecords()
                ' Under the default Confirmado = Falso criterion, the lines just confirmed no
                ' longer appear after this refresh.
                Me.Execute()
            Else
                ExpertisApp.GenerateMessage("Debe marcar alguna línea para cambiar el estado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ConfirmarExpedicion: the ticked rows go to AnularConfirmacion, then the grid is
    ''' unticked and the query refreshed.
    ''' </summary>
    Private Sub AnularConfirmaciones()
        If Not Me.Grid.DataSource Is Nothing Then
            Dim tb As DataTable = Me.CheckedRecords

            If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim oBE As New PedidoVentaLinea
                oBE.AnularConfirmacion(tb)

                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Se ha anulado la confirmacion de las lineas.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Grid.UnCheckAllRecords()
                Me.Execute()
            Else
                ExpertisApp.GenerateMessage("Debe marcar alguna línea para cambiar el estado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
#End Region

#Region " Cerrar Pedidos "

    ''' <summary>
    ''' Closes the ticked lines after a Yes/No prompt. Answering No changes nothing and leaves the
    ''' rows ticked.
    ''' </summary>
    Private Sub CambiarDeEstado()
        Dim tb As DataTable


        If Not Me.Grid.DataSource Is Nothing Then
            tb = Me.CheckedRecords

            If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
                If ExpertisApp.GenerateMessage("¿Desea cerrar los pedidos seleccionados?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    'CapaBLL
                    Dim bo As New PedidoVentaLinea
                    ' State 3 is the same value that InitFilterCriteria excludes by default, so
                    ' closed lines leave the list when the query is refreshed.
                    bo.CambiarEstado(tb, 3)


                    ExpertisApp.GenerateMessage("El Estado se ha cambiado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Grid.UnCheckAllRecords()
                    Me.Execute()
                End If
            Else
                ExpertisApp.GenerateMessage("Debe marcar alguna línea para cambiar el estado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub VerPedido()
        ' Opens the order form only when the current row has an order id greater than 0; the form
        ' is filtered to that single order.
        If Me.Grid.Value("IdPedido") > 0 Then
            ExpertisApp.OpenForm("MPED", _
                        New NumberFilterItem("IDPedido", FilterOperator.Equal, Me.Grid.Value("IdPedido")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the availability form for the current row's item and warehouse, passing the values in
    ''' a Hashtable rather than as a filter.
    ''' </summary>
    Private Sub VerDisponibilidad()

        'Seleccionamos Artículo y Almacén
        Dim ht As New Hashtable

        ht.Item("IDArticulo") = Me.Grid.Value("IdArticulo")
        ht.Item("DescArticulo") = Me.Grid.Value("DescArticulo")
        ht.Item("IDAlmacen") = Me.Grid.Value("IDAlmacen")

        'Abrimos Interfaz con el valor seleccionado
        ExpertisApp.OpenForm("DISP", Nothing, ht, Nothing)
    End Sub
#End Region

#Region " Actualización de filtros de consulta "

    ''' <summary>
    ''' Builds the query from the filter controls. Text boxes give equality conditions and the
    ''' order-number and delivery-date pairs give inclusive ranges. The hidden defaults always add
    ''' their exclusions. The Confirmado and Expedible conditions are added only when their picker
    ''' is not Ninguno.
    ''' </summary>
    Private Sub ConsPrepararExp_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        'Condiciones predeterminadas
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.FwiIDCliente.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.FwiIDArticulo.Text, FilterType.String)
        e.Filter.Add("RefCliente", FilterOperator.Equal, Me.FwiRefCliente.Text, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.FwiIDAlmacen.Text, FilterType.String)
        e.Filter.Add("PedidoCliente", FilterOperator.Equal, Me.FwiPedidoCliente.Text, FilterType.String)

        e.Filter.Add("Estado", FilterOperator.Equal, Me.FwiEstado.Value, FilterType.Numeric)
        ' Order numbers are compared with FilterType.String, so the range is textual rather than
        ' numeric.
        e.Filter.Add("NPedido", FilterOperator.MoreEqual, Me.FwiPedidoDesde.Text, FilterType.String)
        e.Filter.Add("NPedido", FilterOperator.LessEqual, Me.FwiPedidoHasta.Text, FilterType.String)
        e.Filter.Add("FechaEntrega", FilterOperator.MoreEqual, Me.FwiFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaEntrega", FilterOperator.LessEqual, Me.FwiFechaHasta.Value, FilterType.Date)
        e.Filter.Add("QPendiente", FilterOperator.Less, Me.FwiPendiente.Value, FilterType.Numeric)

        ' These exclusions are added alongside the user's own Estado equality, so choosing state 3
        ' or 2 in FwiEstado while the defaults remain would return no rows.
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.FwiEstadoCerrado.Value, FilterType.Numeric)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.FwiEstadoServido.Value, FilterType.Numeric)
        ' The lower pending bound is read from Text, not Value, unlike the other numeric criteria.
        e.Filter.Add("QPendiente", FilterOperator.More, Me.FwiPendientePred.Text, FilterType.Numeric)
        If Me.FwiConfirmado.Value <> enumBoolean.Ninguno Then
            e.Filter.Add("Confirmado", FilterOperator.Equal, Me.FwiConfirmado.Value, FilterType.Numeric)
        End If
        If Me.fwiExpedible.Value <> enumBoolean.Ninguno Then
            e.Filter.Add("Expedible", FilterOperator.Equal, Me.fwiExpedible.Value, FilterType.Numeric)
        End If
    End Sub

    ''' <summary>
    ''' The base clear runs first, then the hidden defaults are re-applied, so a cleared filter
    ''' still excludes closed, served and fully pending-free lines.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As EventArgs)
        MyBase.OnFilterClearing(e)
        ' Cuando se pulsaba el botón "Limpiar Consulta" se borraba la caja FwiFechaDesde pero no FwiFechaHasta, por lo que si
        ' hacíamos dos consultas sin pulsar en "Limpiar consulta" se quedaba con el valor de la consulta anterior.
        Me.InitFilterCriteria()
        Me.FwiFechaDesde.TextBox.Clear()
        Me.FwiFechaHasta.TextBox.Clear()
    End Sub
#End Region

#Region " Control de la apariencia del grid "

    ''' <summary>
    ''' Only data rows are styled: a row whose FechaPreparacion is not a valid date gets the
    ''' SinFechaPreparacFormat style, and every other row gets ConFechaPreparacFormat.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        With Me.Grid
            ' el tratamiento que se puede hacer con cada tipo de fila es el siguiente:
            '   cabecera: se puede crear una linea diferente o modificar el contenido de las celdas
            '   filter: se puede crear un estilo de filtrado distinto
            '   GroupHeader: cambios de estilo
            '   Ungrouped: se puede hacer un tratamiento asociado a filas sin agrupar
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                If Not IsDate(e.Row.Cells("FechaPreparacion").Value) Then
                    e.Row.RowStyle = .FormatStyles("SinFechaPreparacFormat")
                Else
                    e.Row.RowStyle = .FormatStyles("ConFechaPreparacFormat")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Editing is blocked only in the CantidadMarca1 column, and only when the row's EnvioCompleto
    ''' value is true.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            If e.Column.Index = .Columns("CantidadMarca1").Index Then
                ' Si el envío es completo, la cantidad no se puede modificar
                e.Cancel = .Value(.Columns("EnvioCompleto").Index)
            End If
        End With
    End Sub
#End Region


#Region "Eventos del grid"
    Private Sub Grid_CheckingRecord(ByVal sender As System.Object, _
    ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) _
Handles Grid.CheckingRecord

        Dim oAlm As Almacen
        Dim oCli As Cliente
        Dim oBloq As Cliente.DataBloqArtClie



        ' Only checking is validated; unchecking never is. The checks run in order: client, item
        ' for that client, then warehouse. The first block found cancels the check and skips the
        ' rest, so each row sets at most one error flag.
        ' The event carries the state before the click (CheckRecord raises it with UnChecked for a
        ' line being ticked).
        If e.CheckState = CheckStates.UnChecked Then

            oCli = New Cliente
            oAlm = New Almacen

            '5.1 Comprobamos si el Cliente está Bloqueado
            Dim blBloqueado As Boolean
            ' ExecuteTask runs the client block check with the row's IDCliente and returns its
            ' Boolean result.
            blBloqueado = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Cliente.ComprobarBloqueoCliente, e.Row.Cells("IDCliente").Value)
            If blBloqueado = True Then
                ' A single tick gets an immediate message; during a tick-all the block is only
                ' flagged, so one summary appears at the end.
                If BlnMarcandoAll = False Then
                    ExpertisApp.GenerateMessage("El Cliente está Bloqueado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' 9.3 Grabamos la existencia de algún error
                    BlnErrorClie = True
                End If
                e.Cancel = True
            Else
                ' The item-for-client check needs both ids, so they are packed into a
                ' DataBloqArtClie before the call.
                oBloq = New Cliente.DataBloqArtClie
                oBloq.IDArticulo = e.Row.Cells("IDArticulo").Value
                oBloq.IDCliente = e.Row.Cells("IDCliente").Value

                blBloqueado = ExpertisApp.ExecuteTask(Of Cliente.DataBloqArtClie, Boolean)(AddressOf Cliente.ComprobarBloqueoArticuloCliente, oBloq)
                If blBloqueado = True Then
                    ' 9.1 Quitamos el mensaje de error, si maracamos todo. (Bloqueo de Clientes)
                    If BlnMarcandoAll = False Then
                        ExpertisApp.GenerateMessage("El Artículo en el Cliente actuales está Bloqueado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' 9.3 Grabamos la existencia de algún error
                        BlnErrorArtClie = True
                    End If
                    e.Cancel = True
                Else
                    ' 2.2 Almacén de Entrada
                    blBloqueado = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Almacen.ComprobarBloqueoAlmacen, e.Row.Cells("IDAlmacen").Value)
                    If blBloqueado = True Then
                        If BlnMarcandoAll = False Then
                            ExpertisApp.GenerateMessage("El Almacén del Artículo está Bloqueado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ' 9.3 Grabamos la existencia de algún error
                            BlnErrorAlm = True
                        End If
                        e.Cancel = True
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Raised before a tick-all so that the per-row checks that follow collect their errors
    ''' silently.
    ''' </summary>
    Private Sub ConsPrepararExp_CheckingAllRecord(ByVal sender As System.Object, _
    ByVal e As Cyrinex.Expertis.Engine.UI.CheckingAllEventArgs) _
Handles MyBase.CheckingAllRecord
        BlnMarcandoAll = True
    End Sub

    Private Sub ConsPrepararExp_AllRecordChecked(ByVal sender As System.Object, _
       ByVal e As Cyrinex.Expertis.Engine.UI.AllCheckedEventArgs) _
   Handles MyBase.AllRecordChecked
        ' The flag is cleared first, so any later single tick shows its message again.
        BlnMarcandoAll = False
        Dim StrMsgError As String
        ' Each error flag is reset as it is read. Example: blocked clients and warehouses give
        ' "Clientes o Almacenes"; all three give "Clientes, Articulo - Cliente o Almacenes".
        If BlnErrorClie = True Then
            StrMsgError = "Clientes"
            BlnErrorClie = False
        End If
        If BlnErrorArtClie = True Then
            If Len(StrMsgError) > 0 Then StrMsgError = StrMsgError & ", "
            StrMsgError = StrMsgError & "Articulo - Cliente"
            BlnErrorArtClie = False
        End If
        If BlnErrorAlm = True Then
            If Len(StrMsgError) > 0 Then StrMsgError = StrMsgError & " o "
            StrMsgError = StrMsgError & "Almacenes"
            BlnErrorAlm = False
        End If

        ' Len of a string never assigned is 0, so no message appears when no row was blocked.
        If Len(StrMsgError) > 0 Then
            ' The built list and a line break are passed as extra arguments to the message
            ' template.
            ExpertisApp.GenerateMessage("Existen pedidos con:| Bloqueados.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, StrMsgError, vbNewLine)
        End If
    End Sub


#End Region
    ''' <summary>
    ''' When a year is chosen, both order-number pickers are limited to orders whose FechaPedido
    ''' falls in that year; clearing the combo removes that limit.
    ''' </summary>
    Private Sub cbxAño_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAño.ValueChanged
        If Length(cbxAño.Value) > 0 Then
            Dim flt As New Filter
            flt.Add("YEAR(FechaPedido)", cbxAño.Value)

            Me.FwiPedidoDesde.PredefinedFilter = flt
            Me.FwiPedidoHasta.PredefinedFilter = flt
        Else
            Me.FwiPedidoDesde.PredefinedFilter = Nothing
            Me.FwiPedidoHasta.PredefinedFilter = Nothing
        End If
    End Sub

End Class
