' Lets the user pick maintenance-order purchase lines in a filtered grid, check some of them, and
' then use a toolbar action to reassign default suppliers or to create purchase requests, offers
' or orders from them. Each action follows the same path: ComprobarGrid saves or aborts on pending
' edits, and TratarLineasMarcadas removes checked rows that break that action's rules. The user
' then confirms, the remaining rows are packed into an array for a process run through DataEngine,
' and the resulting log goes to CommonMembers.TratarLog. Checks are then cleared and the query
' reruns. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.DatabaseHelper
Imports Cyrinex.Expertis.Business.General

Public Class CIGeneraPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Chooses which row rule TratarLineasMarcadas applies; ProgramaCompra shares the rule of
    ''' PedidoCompra and OfertaCompra.
    ''' </summary>
    Private Enum enumAccion
        PedidoCompra
        ProgramaCompra
        ReasignaProveedores
        OfertaCompra
        SolicitudCompra
    End Enum

    ''' <summary>
    ''' Registers the toolbar actions once, from Load outside design mode; the separator sets
    ''' supplier reassignment apart from the document generation actions.
    ''' </summary>
    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Reasignación de Proveedores", _
                       New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAsignaProveedor), _
                       Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xProveedores.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Generación de Programas de Compra", _
                       New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf GenerarProgramaCompra), _
                       Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xProgramasComer.ico"))
        Me.FormActions.Add("Generación de Solicitudes de Compra", _
                       New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf GenerarSolicitudCompra), _
                       Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("text_code.ico"))
        Me.FormActions.Add("Generación de Ofertas de Compra", _
                        New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf GenerarOfertaCompra), _
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("form_blue.ico"))
        Me.FormActions.Add("Generación de Pedidos de Compra", _
                        New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf GenerarPedidosCompra), _
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xPedidoCompra.ico"))

    End Sub

    ''' <summary>
    ''' Keeps only checked rows that have no supplier, since TratarLineasMarcadas removes rows with
    ''' an IDProveedor for this action. It passes them to
    ''' ArticuloProveedor.ProveedorPredeterminadoArticuloDt, whose returned text is shown to the
    ''' user when it is not empty.
    ''' </summary>
    Private Sub AccionAsignaProveedor()
        If Not ComprobarGrid() Then Exit Sub
        If Not General.ExistenLineasSeleccionadas(Grid) Then Exit Sub

        ' CheckedRecords yields the checked rows as a table; TratarLineasMarcadas deletes rows
        ' from that same table and returns it.
        Dim dtMarcados As DataTable = Me.CheckedRecords
        dtMarcados = TratarLineasMarcadas(dtMarcados, enumAccion.ReasignaProveedores)
        If dtMarcados.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim lstrErrores As String = ExpertisApp.ExecuteTask(Of DataTable, String) _
                (AddressOf ArticuloProveedor.ProveedorPredeterminadoArticuloDt, dtMarcados)
            ' The returned string is passed as the message argument, so a non-empty result is
            ' reported as articles lacking a default supplier.
            If [Global].Length(lstrErrores) > 0 Then
                ExpertisApp.GenerateMessage("Los Artículos '|' no tienen un proveedor predeterminado. Rellene el Proveedor en la consulta.", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information, lstrErrores)
            End If

            ' Clearing checks and clicking the query button reloads the grid so any newly assigned
            ' suppliers are displayed.
            Me.UnCheckAllRecords()
            Me.ExecuteQuery.InvokeOnClick()

            Me.Cursor = Cursors.Default
        Else
            ExpertisApp.GenerateMessage("No hay lineas para tratar.")
        End If

    End Sub

    Private Sub GenerarProgramaCompra()
    End Sub

    Private Sub GenerarSolicitudCompra()
        If Not ComprobarGrid() Then Exit Sub
        If Not General.ExistenLineasSeleccionadas(Grid) Then Exit Sub

        ' The count is read before filtering, so a mismatch after TratarLineasMarcadas means rows
        ' were dropped. For example, 5 checked rows with 2 lacking FechaEntrega leave 3, and the
        ' longer warning text is used.
        Dim lintNumLineasMarc As Integer = Grid.CheckedRecordsCount
        Dim dtMarcados As DataTable = TratarLineasMarcadas(Me.CheckedRecords, enumAccion.SolicitudCompra)
        If dtMarcados.Rows.Count > 0 Then
            Dim lstrMensaje As String = ExpertisApp.Traslate("Se va a proceder a la Generación de Solicitudes de Compra de las líneas seleccionadas. ¿Desea continuar?.")
            If lintNumLineasMarc <> dtMarcados.Rows.Count Then
                lstrMensaje = ExpertisApp.Traslate("Se va a proceder a la Generación de Solicitudes de Compra de las líneas seleccionadas. Las líneas sin Proveedor, con Fecha Entrega vacía o con cantidades vacías o con 0 no se incluirán en el proceso. ¿Desea continuar?.")
            End If

            If ExpertisApp.GenerateMessage(lstrMensaje, _
                                      MessageBoxButtons.YesNo, _
                                      MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                Dim ldtrsOrigenCompras As DataOrigenCompras() = New DataOrigenCompras() {}
                For Each ldtrMarcado As DataRow In dtMarcados.Rows
                    ' The request rule in TratarLineasMarcadas checks only FechaEntrega, so rows
                    ' with a null quantity are skipped here instead; a quantity of 0 is not null
                    ' and still goes through.
                    If ldtrMarcado.IsNull("CantidadMarca1") Then Continue For
                    Dim lodtOrigenCompras As New DataOrigenCompras(CType(ldtrMarcado("IDMntoOTPrev"), Integer), CType(ldtrMarcado("CantidadMarca1"), Double))
                    ' Grows the array by one slot per row: a length-0 array is redimensioned to
                    ' upper bound 0, giving length 1, and the item is stored at index Length - 1 =
                    ' 0.
                    ReDim Preserve ldtrsOrigenCompras(ldtrsOrigenCompras.Length)
                    ldtrsOrigenCompras(ldtrsOrigenCompras.Length - 1) = lodtOrigenCompras
                Next
                ' The process receives the collected origins together with the texts of the
                ' counter and operator header controls.
                Dim lodtData As New DataPrcCrearSolicitudMantenimiento(ldtrsOrigenCompras, _
                                                                       AdvContador.Text, _
                                                                       AdvOperario.Text, _
                                                                        Nothing)
                ' RunProcess executes the given process type with this data and returns a
                ' LogProcess, which TratarLog reports as created purchase requests.
                Dim lobjLog As LogProcess = New DataEngine().RunProcess(GetType(PrcCrearSolicitudMantenimiento), lodtData)
                CommonMembers.TratarLog(lobjLog, enumTipoDocumentoCreado.SolicitudCompra, True, True)

                ' Unchecking before Execute ensures the rerun query does not show stale checks on
                ' rows already processed.
                Me.Grid.UnCheckAllRecords()
                Me.Execute()
                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("Las líneas seleccionadas no tienen Proveedor o las cantidades están vacías o son 0, o la Fecha Entrega está vacía.", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as GenerarSolicitudCompra, but uses the stricter rule that also removes rows with
    ''' no supplier or a zero or empty quantity.
    ''' </summary>
    Private Sub GenerarOfertaCompra()
        If Not ComprobarGrid() Then Exit Sub
        If Not General.ExistenLineasSeleccionadas(Grid) Then Exit Sub

        Dim lintNumLineasMarc As Integer = Grid.CheckedRecordsCount
        Dim dtMarcados As DataTable = TratarLineasMarcadas(Me.CheckedRecords, enumAccion.OfertaCompra)
        If dtMarcados.Rows.Count > 0 Then
            Dim lstrMensaje As String = ExpertisApp.Traslate("Se va a proceder a la Generación de Ofertas de Compra de las líneas seleccionadas. ¿Desea continuar?.")
            If lintNumLineasMarc <> dtMarcados.Rows.Count Then
                lstrMensaje = ExpertisApp.Traslate("Se va a proceder a la Generación de Ofertas de Compra de las líneas seleccionadas. Las líneas sin Proveedor, con Fecha Entrega vacía o con cantidades vacías o con 0 no se incluirán en el proceso. ¿Desea continuar?.")
            End If

            If ExpertisApp.GenerateMessage(lstrMensaje, _
                                      MessageBoxButtons.YesNo, _
                                      MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                Dim ldtrsOrigenCompras As DataOrigenCompras() = New DataOrigenCompras() {}
                For Each ldtrMarcado As DataRow In dtMarcados.Rows
                    ' No null check is needed here, because rows with an empty or zero
                    ' CantidadMarca1 were already removed by the Nz test in TratarLineasMarcadas.
                    Dim lodtOrigenCompras As New DataOrigenCompras(CType(ldtrMarcado("IDMntoOTPrev"), Integer), CType(ldtrMarcado("CantidadMarca1"), Double))
                    ReDim Preserve ldtrsOrigenCompras(ldtrsOrigenCompras.Length)
                    ldtrsOrigenCompras(ldtrsOrigenCompras.Length - 1) = lodtOrigenCompras
                Next
                Dim lodtData As New DataPrcCrearOfertaMantenimiento(ldtrsOrigenCompras, _
                                                                      AdvContador.Text, _
                                                                      AdvOperario.Text)
                ' Runs the offer process; its log is reported as offer documents.
                Dim lobjLog As LogProcess = New DataEngine().RunProcess(GetType(PrcCrearOfertaMantenimiento), lodtData)
                CommonMembers.TratarLog(lobjLog, enumTipoDocumentoCreado.OfertaCompra, True, True)

                Me.Grid.UnCheckAllRecords()
                Me.Execute()
                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("Las líneas seleccionadas no tienen Proveedor o las cantidades están vacías o son 0, o la Fecha Entrega está vacía.", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Creates purchase orders with the same rule as offers, building DataOrigenPC entries instead
    ''' of DataOrigenCompras.
    ''' </summary>
    Private Sub GenerarPedidosCompra()
        If Not ComprobarGrid() Then Exit Sub
        If Not General.ExistenLineasSeleccionadas(Grid) Then Exit Sub

        Dim lintNumLineasMarc As Integer = Grid.CheckedRecordsCount
        Dim dtMarcados As DataTable = TratarLineasMarcadas(Me.CheckedRecords, enumAccion.PedidoCompra)
        If dtMarcados IsNot Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            ' Unlike the other two generation actions, these message texts are not passed through
            ' Traslate before display.
            Dim lstrMensaje As String = "Se va a proceder a la Generación de Pedidos de Compra de las líneas seleccionadas. ¿Desea continuar?."
            If lintNumLineasMarc <> dtMarcados.Rows.Count Then
                lstrMensaje = "Se va a proceder a la Generación de Pedidos de Compra de las líneas seleccionadas. Las líneas sin Proveedor, con Fecha Entrega vacía o con cantidades vacías o con 0 no se incluirán en el proceso. ¿Desea continuar?."
            End If

            If ExpertisApp.GenerateMessage(lstrMensaje, _
                                      MessageBoxButtons.YesNo, _
                                      MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                Dim ldtrsOrigenPC As DataOrigenPC() = New DataOrigenPC() {}
                For Each ldtrMarcado As DataRow In dtMarcados.Rows
                    Dim lodtOrigenPC As New DataOrigenPC(CType(ldtrMarcado("IDMntoOTPrev"), Integer), CType(ldtrMarcado("CantidadMarca1"), Double))
                    ReDim Preserve ldtrsOrigenPC(ldtrsOrigenPC.Length)
                    ldtrsOrigenPC(ldtrsOrigenPC.Length - 1) = lodtOrigenPC
                Next
                Dim lodtData As New DataPrcCrearPedidoCompraMantenimiento(ldtrsOrigenPC, _
                                                                          AdvContador.Text, _
                                                                          AdvOperario.Text)
                ' Runs the purchase-order process; TratarLog receives the PedidoCompra document
                ' type for its report.
                Dim lobjLog As LogProcess = New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraMantenimiento), lodtData)
                CommonMembers.TratarLog(lobjLog, enumTipoDocumentoCreado.PedidoCompra, True, True)

                Me.Grid.UnCheckAllRecords()
                Me.Execute()
                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("Las líneas seleccionadas no tienen Proveedor o las cantidades están vacías o son 0, o la Fecha Entrega está vacía.", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Returns False only when there are unsaved changes and the user declines to save. On Yes it
    ''' clicks the toolbar's OK command and returns True without checking the save result.
    ''' </summary>
    Private Function ComprobarGrid() As Boolean

        If Me.RecordsState <> RecordsState.Unmodified Then
            If ExpertisApp.GenerateMessage("Los datos en pantalla no han sido guardados. ¿Desea guardar los datos para poder continuar.?", _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Toolbar.Commands("OK").InvokeOnClick()
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Walks the rows from last to first because removing a row shifts the indexes of later rows,
    ''' and a forward loop would skip the row after each removal. For example, a row with a date and
    ''' quantity but no supplier is removed for orders and offers, kept for requests, and kept for
    ''' reassignment.
    ''' </summary>
    Private Function TratarLineasMarcadas(ByVal dtMarcados As DataTable, _
                                          ByVal intAccion As enumAccion) As DataTable

        For intFila As Integer = dtMarcados.Rows.Count - 1 To 0 Step -1
            Dim dtrMarcado As DataRow = dtMarcados.Rows(intFila)
            Select Case intAccion
                Case enumAccion.ReasignaProveedores
                    ' For reassignment, only rows without a supplier are worth processing, so rows
                    ' that already have one are removed.
                    If ([Global].Length(dtrMarcado("IDProveedor")) > 0) Then
                        dtMarcados.Rows.Remove(dtrMarcado)
                    End If
                Case enumAccion.PedidoCompra, enumAccion.ProgramaCompra, enumAccion.OfertaCompra
                    ' A row is removed if any one test matches, whether that is a zero or empty
                    ' quantity, a missing supplier or a missing delivery date.
                    If [Global].Nz(dtrMarcado("CantidadMarca1"), Nothing) = 0 OrElse _
                            ([Global].Length(dtrMarcado("IDProveedor")) = 0) OrElse _
                            ([Global].Length(dtrMarcado("FechaEntrega")) = 0) Then
                        dtMarcados.Rows.Remove(dtrMarcado)
                    End If
                Case enumAccion.SolicitudCompra
                    ' Requests need only a delivery date; supplier and quantity are not checked
                    ' here.
                    If ([Global].Length(dtrMarcado("FechaEntrega")) = 0) Then
                        dtMarcados.Rows.Remove(dtrMarcado)
                    End If
            End Select
        Next

        Return dtMarcados

    End Function

    ''' <summary>
    ''' Sets Pendiente to 0, so the Pendiente greater-than filter shows only lines with an
    ''' outstanding amount. The same default is restored when the filter is cleared.
    ''' </summary>
    Private Sub LoadInitFilteCriteria()
        Me.TxtPendiente.Text = 0
    End Sub

    ''' <summary>
    ''' When the form is opened with a Hashtable holding a non-empty IDOT, it presets the order
    ''' field and runs the query at once.
    ''' </summary>
    Private Sub LoadFormParams()
        If Not Params Is Nothing AndAlso TypeOf Params Is Hashtable Then
            Dim objParams As Hashtable = CType(Params, Hashtable)
            If objParams.ContainsKey("IDOT") AndAlso [Global].Length(objParams("IDOT")) > 0 Then
                AdvOT.Value = objParams("IDOT")
                ExecuteQuery.InvokeOnClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Load order matters: the Pendiente default is set before LoadFormParams may trigger a query,
    ''' so an automatic query already uses it.
    ''' </summary>
    Private Sub CIGeneraPedidoCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadToolbarActions()
            LoadInitFilteCriteria()
            LoadFormParams()
        End If
    End Sub

    ''' <summary>
    ''' Builds the query filter from the header controls: order, supplier, article, a FechaInicio
    ''' range with both ends inclusive, and the pending threshold.
    ''' </summary>
    Private Sub CIGeneraPedidoCompra_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDOT", FilterOperator.Equal, AdvOT.Value, FilterType.Numeric)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("Pendiente", FilterOperator.GreaterThan, TxtPendiente.Text, FilterType.Numeric)
    End Sub

    ''' <summary>
    ''' Clearing the filter also clears the Pendiente box, so the default 0 is put back.
    ''' </summary>
    Private Sub CIGeneraPedidoCompra_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilteCriteria()
    End Sub
End Class
