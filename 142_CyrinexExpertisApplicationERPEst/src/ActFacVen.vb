Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
''' <summary>
''' Load, QueryExecuting and FilterCleared are base-class events handled here, so the base form
''' drives when each handler runs.
''' </summary>
Public Class ActFacVen

    Inherits Engine.UI.CIMnto

    Protected Overridable Sub ActFacVen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Carga de Datos y Formateo
        LoadEnums()

        'La insercion de Toolbars les corresponde a los formularios maestro-detalle.
        LoadToolbarActions()

        'Permite inicializar el criterio del filtro
        InitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Each combo gets its own EnumData instance rather than sharing one, so the five filters bind
    ''' to separate sources.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        cbxEstado.DataSource = New EnumData("enumBoolean")
        cbxEnviar347.DataSource = New EnumData("enumBoolean")
        cbxEnviar349.DataSource = New EnumData("enumBoolean")
        cbxServicios349.DataSource = New EnumData("enumBoolean")
        cbxOpeTriangular.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' Each flag gets an activate/deactivate pair, separated by AddSeparator. Activar entries use
    ''' the package_preferences icon and Desactivar entries the package icon.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Activar Enviar347", AddressOf ActivarEnviar347, ExpertisApp.GetIcon("package_preferences.ico"))
        Me.FormActions.Add("Desactivar Enviar347", AddressOf DesactivarEnviar347, ExpertisApp.GetIcon("package.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Activar Enviar349", AddressOf ActivarEnviar349, ExpertisApp.GetIcon("package_preferences.ico"))
        Me.FormActions.Add("Desactivar Enviar349", AddressOf DesactivarEnviar349, ExpertisApp.GetIcon("package.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Activar Servicio349", AddressOf ActivarServicio349, ExpertisApp.GetIcon("package_preferences.ico"))
        Me.FormActions.Add("Desactivar Servicio349", AddressOf DesactivarServicio349, ExpertisApp.GetIcon("package.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Activar Operación Triangular", AddressOf ActivarOpeTriangular, ExpertisApp.GetIcon("package_preferences.ico"))
        Me.FormActions.Add("Desactivar Operación Triangular", AddressOf DesactivarOpeTriangular, ExpertisApp.GetIcon("package.ico"))
    End Sub

    Protected Overridable Sub InitFilterCriteria()
        cbxEstado.Value = enumBoolean.Todos
        cbxOpeTriangular.Value = enumBoolean.Todos
        cbxEnviar347.Value = enumBoolean.Todos
        cbxEnviar349.Value = enumBoolean.Todos
        cbxServicios349.Value = enumBoolean.Todos
    End Sub

    ''' <summary>
    ''' Activate and deactivate pass the same FacturaVentaCabecera task. The direction (True here,
    ''' False in DesactivarEnviar347) is used only by ValidarDatos, to require that every checked
    ''' row currently holds the opposite value.
    ''' </summary>
    Protected Overridable Sub ActivarEnviar347()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "Enviar347", True) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasEnviar347), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarEnviar347()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "Enviar347", False) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasEnviar347), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub ActivarEnviar349()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "Enviar349", True) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasEnviar349), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarEnviar349()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "Enviar349", False) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasEnviar349), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub ActivarServicio349()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "Servicios349", True) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasServicios349), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarServicio349()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "Servicios349", False) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasServicios349), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub ActivarOpeTriangular()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "OpeTriangular", True) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasOpeTriangular), dt)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarOpeTriangular()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(dt, "OpeTriangular", False) Then
            ExpertisApp.ExecuteTask(New Task(Of DataTable)(AddressOf FacturaVentaCabecera.ActualizarMarcasOpeTriangular), dt)
            LimpiarMarcas()
        End If
    End Sub

    ''' <summary>
    ''' Called only after a validated task has been handed to ExecuteTask. The completion message
    ''' comes first, then the checks are cleared.
    ''' </summary>
    Protected Overridable Sub LimpiarMarcas()
        ExpertisApp.GenerateMessage("Actualización finalizada.")
        ' Checks are removed before Execute re-runs the query, so the refreshed grid shows the
        ' updated flag values with nothing selected.
        Grid.UnCheckAllRecords()
        Me.Execute()
    End Sub

    ''' <summary>
    ''' Returns True only when there is at least one checked row, the form is not in
    ''' RecordsState.OnModify, and no row already has Campo equal to Estado. Each failure shows its
    ''' own message and returns False, so the caller runs no task.
    ''' </summary>
    Protected Overridable Function ValidarDatos(ByVal dt As DataTable, ByVal Campo As String, ByVal Estado As Boolean)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Unsaved edits block the bulk update, so pending changes are never mixed with a
            ' reload triggered by LimpiarMarcas.
            If RecordsState <> RecordsState.OnModify Then
                For Each dr As DataRow In dt.Select()
                    ' Example: activating Enviar347 on three rows where one already has Enviar347
                    ' = True stops here at that row. The message is shown and no row is updated,
                    ' because the check covers all rows before any task runs.
                    If dr(Campo) = Estado Then
                        ExpertisApp.GenerateMessage("Todos los registros seleccionados deben tener las marcas en la misma situación. El proceso se cancelará")
                        Return False
                    End If
                Next
            Else
                ExpertisApp.GenerateMessage("Quedan cambios pendientes de guardar.")
                Return False
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    Protected Overridable Sub ActFacVen_QueryExecuting(ByVal sender As Object, _
      ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        'Aqui anyadimos el criterio especifico del formulario

        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, advIDFacturaDesde.Text, FilterType.String)
        ' Together with the preceding condition, this forms an inclusive NFactura range whose
        ' bounds are passed as strings.
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, advIDFacturaHasta.Text, FilterType.String)
        e.Filter.Add("IDCliente", FilterOperator.Equal, advIDCliente.Text, FilterType.String)
        e.Filter.Add("IDZona", FilterOperator.Equal, advIDZona.Text, FilterType.String)
        e.Filter.Add("IDMercado", FilterOperator.Equal, advIDMercado.Text, FilterType.String)
        e.Filter.Add("IDPais", FilterOperator.Equal, advIDPais.Text, FilterType.String)
        ' Inclusive date range on FechaFactura, taken from the two date combos' values.
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, cbxFechaFacturaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, cbxFechaFacturaHasta.Value, FilterType.DateTime)

        If Nz(cbxEstado.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("Contabilizado", FilterOperator.Equal, cbxEstado.Value, FilterType.Boolean)
        End If

        e.Filter.Add("IDContador", FilterOperator.Equal, advIDContador.Text, FilterType.String)

        If Nz(cbxOpeTriangular.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("OpeTriangular", FilterOperator.Equal, cbxOpeTriangular.Value, FilterType.Boolean)
        End If

        If Nz(cbxEnviar347.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("Enviar347", FilterOperator.Equal, cbxEnviar347.Value, FilterType.Boolean)
        End If

        If Nz(cbxEnviar349.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("Enviar349", FilterOperator.Equal, cbxEnviar349.Value, FilterType.Boolean)
        End If

        If Nz(cbxServicios349.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("Servicios349", FilterOperator.Equal, cbxServicios349.Value, FilterType.Boolean)
        End If
    End Sub

    Private Sub ActFacVen_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        InitFilterCriteria()
    End Sub

End Class
