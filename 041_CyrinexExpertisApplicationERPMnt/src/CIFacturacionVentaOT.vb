' Lists work orders ready for invoicing in a checkable grid, filtered by customer, order range,
' date range and minimum amount, and invoices the checked rows. On load it registers the toolbar
' and grid actions, and when opened with an IDOT parameter it sets both range bounds to that order
' and runs the query at once. Facturacion collects the checked rows' control ids and runs the
' invoicing process. It then shows the proposed invoices for confirmation, runs the update process
' on the confirmed result and re-runs the query. QueryExecuting builds the filter and fetches the
' grid data on every run.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIFacturacionVentaOT

    Private Sub CIFacturacionVentaOT_FilterClearing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' Clearing the filters sets the amount to zero rather than leaving it empty, so the
        ' "ImporteA greater than" condition stays at zero.
        nbxImporte.Value = 0
    End Sub

    Private Sub CIFacturacionVentaOT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In the designer, no actions are registered, no parameters are read and no query runs.
        If Not DesignMode Then
            LoadToolBarActions()
            LoadGridActions()

            LoadParams()

        End If

    End Sub


    Private Sub LoadParams()
        If Not Params Is Nothing Then
            ' Using the same value for both bounds limits the result to one order; IDOT 57 gives
            ' 57 <= IDOT <= 57.
            If Length(Params("IDOT")) > 0 Then
                Me.AdvIDOTDesde.Value = Params("IDOT")
                Me.AdvIDOTHasta.Value = Params("IDOT")
                Execute()
            End If
        End If
    End Sub


    Private Sub LoadToolBarActions()

        FormActions.Add("Facturar", AddressOf Facturacion, ExpertisApp.GetIcon("xFacturaVenta.ico"))

    End Sub

    Private Sub Facturacion()

        ' When the check returns False, the method ends before the confirmation prompt.
        If General.ExistenLineasSeleccionadas(Me.Grid) = False Then Exit Sub

        If ExpertisApp.GenerateMessage("Se va a proceder a la Facturación de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            Dim oBE As New Engine.BE.DataEngine

            Dim numOTs As Integer()
            ' The process receives the IDMntoOTControl values of the checked rows, not their IDOT
            ' values.
            numOTs = ControlOTFacturar(Me.CheckedRecords)
            Dim oDpr As New DataPrcFacturacionOTs(numOTs)

            ' The counter and the invoice date are set on the process data only when they were
            ' filled in.
            If Length(Me.AdvIDContador.Value) > 0 Then oDpr.IDContador = Me.AdvIDContador.Value
            If Length(Me.ClbFechaFactura.Value) > 0 Then oDpr.FechaFactura = Me.ClbFechaFactura.Value

            Dim res As ResultFacturacion = oBE.RunProcess(GetType(PrcFacturacionOTs), oDpr)

            Me.Cursor = Cursors.Default
            ' The proposal dialog opens only when the process returned at least one proposed
            ' invoice row.
            If Not res Is Nothing AndAlso Not res.PropuestaFacturas Is Nothing AndAlso res.PropuestaFacturas.Rows.Count > 0 Then


                Dim frm As New CommonClasses.frmFacturacionProvisional

                Dim resDialog As DialogResult = frm.AbrirFormulario(res.PropuestaFacturas)

                If resDialog = Windows.Forms.DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The whole first result is passed to the update process as a normal invoice.
                    ' Afterwards the checks are cleared and the grid is re-queried so that
                    ' invoiced lines show their new state.
                    Dim oDP As New DataPrcActualizarFactura(res, enumTipoFactura.Normal)
                    Dim resAct As ResultFacturacion = oBE.RunProcess(GetType(PrcActualizarFactura), oDP)
                    CommonClasses.CommonMembers.TratarLog(resAct.Log, enumTipoDocumentoCreado.FactureVenta, True, True, Nothing)

                    Me.UnCheckAllRecords()
                    Me.Execute()
                    Me.Cursor = Cursors.Default
                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.")
                End If

            Else
                ' With no proposal, errors logged by the process are reported; a generic warning
                ' is shown otherwise.
                If res.Log.Errors.Length > 0 Then
                    CommonClasses.CommonMembers.TratarLog(res.Log, enumTipoDocumentoCreado.FactureVenta, True, False, Nothing)
                Else
                    ExpertisApp.GenerateMessage("No se ha podido generar la Factura.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If

    End Sub

    Private Function ControlOTFacturar(ByVal dtMarcados As DataTable) As Integer()

        Dim numOTs2 As Integer() = New Integer() {}

        Dim dr As DataRow

        For Each dr In dtMarcados.Rows
            ' The array grows by one slot per row and keeps row order, so three checked rows give
            ' a three-element array. An empty table returns an empty array.
            ReDim Preserve numOTs2(numOTs2.Length)
            numOTs2(numOTs2.Length - 1) = dr("IDMntoOTControl")
        Next

        Return numOTs2

    End Function

    Private Sub LoadGridActions()
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Ver Cliente", AddressOf AbrirCliente, ExpertisApp.GetIcon("xClientes.ico"))
        Me.Grid.Actions.Add("Abrir Orden Trabajo", AddressOf AbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub


    Sub AbrirCliente()
        If Length(Me.Grid.Value("IDCliente")) > 0 Then
            ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", Me.Grid.Value("IDCliente")))
        End If
    End Sub

    Sub AbrirOT()

        Dim oValue = Me.Grid.Value("IDOT")

        ' A null IDOT cell is passed on as Nothing.
        General.AccionAbrirOT(Nz(oValue, Nothing))

    End Sub

    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' Restricts the counter search to counters whose Entidad is the FacturaVentaCabecera type
        ' name.
        e.Filter.Add(New StringFilterItem("Entidad", GetType(FacturaVentaCabecera).Name))
    End Sub

    Private Sub CIFacturacionVentaOT_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDCliente", FilterOperator.Equal, AdvIDCliente.Value, FilterType.String)
        e.Filter.Add("IDOT", FilterOperator.MoreOrEqual, AdvIDOTDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDOT", FilterOperator.LessOrEqual, AdvIDOTHasta.Value, FilterType.Numeric)
        e.Filter.Add("Fecha", FilterOperator.MoreOrEqual, cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessOrEqual, cbxFechaHasta.Value, FilterType.Date)
        e.Filter.Add("ImporteA", FilterOperator.MoreThan, nbxImporte.Value, FilterType.Numeric)
        ' The filter built above is passed to the data task, and its result replaces the grid
        ' source on every run.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf ProcesoFacturacionVenta.GetDatosFacturacionOT, e.Filter.InnerFilter)
        ' The check column and edit events are added before binding, so the grid shows checkboxes.
        ' A Nothing result is still assigned and empties the grid.
        If Not (dt Is Nothing) Then Grid.AddCheckColumnToDataSource(dt)
        If Not (dt Is Nothing) Then Me.BindEditEvents(dt)
        Grid.DataSource = dt
    End Sub

End Class
