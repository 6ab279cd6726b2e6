' Lists purchase delivery notes whose stock is not yet updated and lets the user update stock for
' the checked ones. AcAlbaranC_Load registers the toolbar and grid actions, and
' AcAlbaranC_QueryExecuting builds each query's filter from the form's controls. The update action
' sends the IDAlbaran values of the checked rows to a business task in one call and shows the
' results in a modal dialog. It then clears the checks and reruns the query.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class AcAlbaranC

#Region " Acciones de la toolbar "
    Private Sub LoadToolbarActions()
        ' Cargamos las acciones cabecera
        Me.FormActions.Add("Actualizar Stock", AddressOf AccionActualizarStock)
    End Sub

    Private Sub AccionActualizarStock()

        ' With no checked rows, a message is shown and no task is started.
        If Me.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.")
            Exit Sub
        End If

        Dim table = Me.CheckedRecords

        If table.Rows.Count <> 0 Then

            Dim idsAlbaranes() As Integer

            ' Every checked row must hold an IDAlbaran that converts to Integer, or the cast
            ' throws before the task runs.
            idsAlbaranes = (From cabeceraAlbaran As DataRow In table Select CType(cabeceraAlbaran("IDAlbaran"), Integer)).ToArray()

            ' One call handles all ids, and the returned array becomes the dialog's data source.
            Dim result As Business.Negocio.StockUpdateData() = _
                ExpertisApp.ExecuteTask(Of Integer(), Business.Negocio.StockUpdateData())(AddressOf Business.Negocio.AlbaranCompraCabecera.ActualizarStockAlbaranes, idsAlbaranes)

            Dim detalleStockData As New CommonClasses.DetalleActualizacionStock

            detalleStockData.DataSource = result
            ' ShowDialog is modal, so unchecking and the requery wait until the user closes the
            ' detail dialog.
            detalleStockData.ShowDialog()

            ' Deseleccionamos todos los registros
            Me.UnCheckAllRecords()

            Me.ExecuteQuery.InvokeOnClick()

        End If
    End Sub
#End Region

#Region " Acciones del GRID "
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Albarán", AddressOf AccionAbrirAlbaran, _
                                            ExpertisApp.GetIcon("xAlbaranCompra.ico"))

        Me.Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, _
                                            ExpertisApp.GetIcon("xProveedores.ico"))
    End Sub

    Private Sub AccionAbrirAlbaran()
        ' Comprobamos si ya fue abierto ese formulario, cerrándolo si fuera así
        If ExpertisApp.IsFormOpen("MALBC") Then
            ExpertisApp.CloseForm("MALBC")
        End If
        ExpertisApp.OpenForm("MALBC", New FilterItem("IDAlbaran", FilterOperator.Equal, Me.Grid.GetValue("IDAlbaran")))
    End Sub

    Private Sub AccionAbrirProveedor()
        ' Comprobamos si ya fue abierto ese formulario, cerrándolo si fuera así
        If ExpertisApp.IsFormOpen("MPROV") Then
            ExpertisApp.CloseForm("MPROV")
        End If
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")))
    End Sub
#End Region

    Private Sub AcAlbaranC_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The guard stops actions from being registered while the form is in the designer.
        If Not Me.DesignMode Then
            LoadToolbarActions()
            LoadGridActions()
        End If
    End Sub

    Private Sub AcAlbaranC_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdProveedor", FilterOperator.Equal, FwiIdProveedor.Text, FilterType.String)
        ' The NAlbaran bounds are sent with FilterType.String, so the range is compared as text.
        e.Filter.Add("NAlbaran", FilterOperator.GreaterThanOrEqual, Me.FwiAlbaranDesde.Value, FilterType.String)
        e.Filter.Add("NAlbaran", FilterOperator.LessThanOrEqual, Me.FwiAlbaranHasta.Value, FilterType.String)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.Date)
        ' This fixed condition limits results to notes whose EstadoStock is NoActualizado.
        e.Filter.Add("EstadoStock", FilterOperator.Equal, Business.BusinessEnum.enumaclEstadoStock.NoActualizado)

    End Sub
End Class
