' Lists sales delivery notes whose stock state is Pendiente, filtered by customer, note-number
' range and date range. A toolbar action sends the IDs of the checked notes to a task that updates
' stock. It shows the returned results in a dialog, then clears the checks and re-runs the query.
' Grid actions open the current row's note or customer in another form, closing an already open
' instance first. All actions are registered on Load, outside design mode only.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Data.DataTableExtensions

Public Class ActAlbaranV

    Private Sub LoadToolbarActions()
        FormActions.Add("Actualizar Stock", New ActionProcedure(AddressOf AccionActualizarStock))
    End Sub

    Private Sub AccionActualizarStock()
        ' With nothing checked, a message is shown and no task runs.
        If Me.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim CabeceraAlbaranes As DataTable = Me.CheckedRecords
        If CabeceraAlbaranes.Rows.Count = 0 Then Exit Sub

        ' Each checked row adds its IDAlbaran, so three checked notes give a three-element array
        ' that is passed to the task as one argument.
        Dim IdCabecerasAlbarán() As Integer = (From cabeceraAlbaran In CabeceraAlbaranes.AsEnumerable
                                               Select CInt(cabeceraAlbaran.Item("IDAlbaran"))).ToArray()

        ' ExecuteTask calls AlbaranVentaCabecera.ActualizarStockAlbaranes with the IDs and returns
        ' the StockUpdateData array that the dialog displays.
        Dim actualizacionStocks As StockUpdateData() = ExpertisApp.ExecuteTask(Of Integer(), StockUpdateData())(New Task(Of Integer(), StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaranes), IdCabecerasAlbarán)
        Dim frmDetalleActualizacion As New DetalleActualizacionStock
        frmDetalleActualizacion.DataSource = actualizacionStocks
        frmDetalleActualizacion.ShowDialog()
        ' ShowDialog blocks until the user closes the dialog, so the form is disposed only after
        ' the results have been seen.
        frmDetalleActualizacion.Dispose()


        ' Re-running the query refreshes the list, and notes no longer in Pendiente state stop
        ' matching the fixed stock filter.
        UnCheckAllRecords()
        Me.ExecuteQuery.InvokeOnClick()
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Albarán", New ActionProcedure(AddressOf AccionAbrirAlbaran), ExpertisApp.GetIcon("xAlbaranesVenta.ico", Nothing))
        Grid.Actions.Add("Ver Cliente", New ActionProcedure(AddressOf AccionAbrirCliente), ExpertisApp.GetIcon("xClientes.ico", Nothing))
    End Sub

    Private Sub AccionAbrirAlbaran()
        If ExpertisApp.IsFormOpen("MALB") Then ExpertisApp.CloseForm("MALB")
        ' Grid.GetValue reads the current row, so the form opens filtered to that single note.
        ExpertisApp.OpenForm("MALB", New FilterItem("IDAlbaran", FilterOperator.Equal, Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirCliente()
        If ExpertisApp.IsFormOpen("MCLIENTE") Then ExpertisApp.CloseForm("MCLIENTE")
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    Private Sub ActAlbaranV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then

            Call LoadToolbarActions()

            Call LoadGridActions()

        End If
    End Sub

    Protected Overridable Sub ActAlbaranV_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdCliente", Expertis.Engine.FilterOperator.Equal, FwiIdCliente.Text, FilterType.String)

        ' Each pair of bounds is inclusive: Desde and Hasta both 100 select only note 100.
        e.Filter.Add("NAlbaran", Expertis.Engine.FilterOperator.GreaterThanOrEqual, FwiAlbaranDesde.Value, FilterType.String)
        e.Filter.Add("NAlbaran", Expertis.Engine.FilterOperator.LessThanOrEqual, FwiAlbaranHasta.Value, FilterType.String)

        e.Filter.Add("FechaAlbaran", Expertis.Engine.FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", Expertis.Engine.FilterOperator.LessThanOrEqual, fwiFechaHasta.Value, FilterType.Date)

        ' This condition is fixed and does not depend on user input.
        e.Filter.Add("EstadoStock", Expertis.Engine.FilterOperator.Equal, enumavlEstadoStock.Pendiente, FilterType.Numeric)

    End Sub
End Class
