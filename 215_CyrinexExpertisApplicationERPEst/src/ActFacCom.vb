' Lists purchase invoices in a grid and lets the user set or clear four yes/no marks (Enviar347,
' Enviar349, Servicios349, OpeTriangular) on the checked rows through toolbar actions. On load,
' the combo boxes are bound to a yes/no list and reset to None, which means "do not filter";
' QueryExecuting then builds the grid filter from the criteria controls. Each toolbar action reads
' the checked rows and checks them with ValidarDatos. It then passes them to the matching
' FacturaCompraCabecera update through ExpertisApp.ExecuteTask, and LimpiarMarcas unchecks the
' rows and re-runs the query. Option Compare Text makes string comparisons in this class
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ActFacCom
    Inherits CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' LoadEnums must run before InitFilterCriteria, because the combos need their data source
    ''' before they can be set to EnumBoolean.None.
    ''' </summary>
    Protected Overridable Sub ActFacCom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadToolbarActions()
        InitFilterCriteria()

    End Sub


#Region "Estructura del FrmFacturacomponentes"
    ''' <summary>
    ''' Each combo gets its own EnumData instance over enumBoolean, so the combos do not share one
    ''' list object.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        Me.cbxEstado.DataSource = New EnumData("enumBoolean")
        Me.cbxEnviar347.DataSource = New EnumData("enumBoolean")
        Me.cbxEnviar349.DataSource = New EnumData("enumBoolean")
        Me.cbxServicios349.DataSource = New EnumData("enumBoolean")
        Me.cbxOpeTriangular.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' Each mark has an activate and deactivate pair with a separator after it; every activate
    ''' entry uses the same icon, and every deactivate entry uses the other one.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        FormActions.Add("Activar Enviar347", AddressOf ActivarEnviar347, ExpertisApp.GetIcon("package_preferences.ico"))
        FormActions.Add("Desactivar Enviar347", AddressOf DesactivarEnviar347, ExpertisApp.GetIcon("package.ico"))
        AddSeparator()
        FormActions.Add("Activar Enviar349", AddressOf ActivarEnviar349, ExpertisApp.GetIcon("package_preferences.ico"))
        FormActions.Add("Desactivar Enviar349", AddressOf DesactivarEnviar349, ExpertisApp.GetIcon("package.ico"))
        AddSeparator()
        FormActions.Add("Activar Servicio349", AddressOf ActivarServicio349, ExpertisApp.GetIcon("package_preferences.ico"))
        FormActions.Add("Desactivar Servicio349", AddressOf DesactivarServicio349, ExpertisApp.GetIcon("package.ico"))
        AddSeparator()
        FormActions.Add("Activar Operación Triangular", AddressOf ActivarOpeTriangular, ExpertisApp.GetIcon("package_preferences.ico"))
        FormActions.Add("Desactivar Operación Triangular", AddressOf DesactivarOpeTriangular, ExpertisApp.GetIcon("package.ico"))
    End Sub

    ''' <summary>
    ''' None is the no-filter state that QueryExecuting checks for, so these five combos add no
    ''' condition until the user picks a value.
    ''' </summary>
    Protected Overridable Sub InitFilterCriteria()
        Me.cbxEstado.Value = EnumBoolean.None
        Me.cbxOpeTriangular.Value = EnumBoolean.None
        Me.cbxEnviar347.Value = EnumBoolean.None
        Me.cbxEnviar349.Value = EnumBoolean.None
        Me.cbxServicios349.Value = EnumBoolean.None
    End Sub

    ''' <summary>
    ''' The business call receives only the checked rows, not the target state; ValidarDatos has
    ''' already rejected any row whose Enviar347 equals True, so every row sent starts from the
    ''' opposite state.
    ''' </summary>
    Protected Overridable Sub ActivarEnviar347()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "Enviar347", True) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasEnviar347, drChecked)
            LimpiarMarcas()
        End If

    End Sub

    ''' <summary>
    ''' Passing False to ValidarDatos rejects rows whose mark is already False, so only rows
    ''' currently marked True reach the update.
    ''' </summary>
    Protected Overridable Sub DesactivarEnviar347()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "Enviar347", False) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasEnviar347, drChecked)
            LimpiarMarcas()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Enviar347, but on the Enviar349 column and its own business update.
    ''' </summary>
    Protected Overridable Sub ActivarEnviar349()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "Enviar349", True) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasEnviar349, drChecked)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarEnviar349()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "Enviar349", False) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasEnviar349, drChecked)
            LimpiarMarcas()
        End If
    End Sub

    ''' <summary>
    ''' The column checked here is Servicios349, the same name the update and the filter use.
    ''' </summary>
    Protected Overridable Sub ActivarServicio349()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "Servicios349", True) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasServicios349, drChecked)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarServicio349()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "Servicios349", False) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasServicios349, drChecked)
            LimpiarMarcas()
        End If
    End Sub

    ''' <summary>
    ''' Activates the triangular operation mark on checked rows that do not have it yet.
    ''' </summary>
    Protected Overridable Sub ActivarOpeTriangular()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "OpeTriangular", True) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasOpeTriangular, drChecked)
            LimpiarMarcas()
        End If
    End Sub

    Protected Overridable Sub DesactivarOpeTriangular()
        Dim drChecked As DataTable = Me.Grid.CheckedRecords
        If ValidarDatos(drChecked, "OpeTriangular", False) Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf FacturaCompraCabecera.ActualizarMarcasOpeTriangular, drChecked)
            LimpiarMarcas()
        End If
    End Sub


    ''' <summary>
    ''' Runs only after a successful update; Execute reloads the grid so the rows show their new
    ''' marks, and unchecking stops the next action from picking up the same selection.
    ''' </summary>
    Protected Overridable Sub LimpiarMarcas()
        ExpertisApp.GenerateMessage("Actualización finalizada.")
        Grid.UnCheckAllRecords()
        Me.Execute() 'Para actualizar
    End Sub

#End Region


#Region "Sección de Métodos"
    ''' <summary>
    ''' The checks run in order: an empty or missing selection first, then unsaved grid edits, then
    ''' each row. Example: activating Enviar347 on three rows valued False, False, True stops at the
    ''' third row, shows the message and updates none of them, since the update only runs when this
    ''' returns True.
    ''' </summary>
    Protected Overridable Function ValidarDatos(ByVal dt As DataTable, ByVal Campo As String, ByVal Estado As Boolean)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Blocks the update while grid edits are unsaved, since Execute in LimpiarMarcas would
            ' reload the grid over them.
            If Not Me.RecordsState = RecordsState.Updated Then
                ' Select with no arguments returns every row of the table, so each checked row is
                ' compared.
                For Each dr As DataRow In dt.Select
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

#End Region


    Protected Overridable Sub ActFacCom_QueryExecuting(ByVal sender As System.Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The Desde and Hasta pairs use GreaterThanOrEqual and LessThanOrEqual, so both ends of
        ' the invoice-number and date ranges are included.
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, advIDFacturaDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, advIDFacturaHasta.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, advIDProveedor.Text, FilterType.String)
        e.Filter.Add("IDZona", FilterOperator.Equal, advIDZona.Text, FilterType.String)
        e.Filter.Add("IDMercado", FilterOperator.Equal, advIDMercado.Text, FilterType.String)
        e.Filter.Add("IDPais", FilterOperator.Equal, advIDPais.Text, FilterType.String)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, cbxFechaFacturaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, cbxFechaFacturaHasta.Value, FilterType.Date)
        ' The yes/no combos add a condition only when the user has chosen something other than
        ' None; Nz treats an empty combo as None. Unlike the four marks below, Contabilizado is
        ' added without a FilterType.
        If Nz(Me.cbxEstado.Value, EnumBoolean.None) <> EnumBoolean.None Then
            e.Filter.Add("Contabilizado", FilterOperator.Equal, Me.cbxEstado.Value)
        End If
        e.Filter.Add("IDContador", FilterOperator.Equal, advIDContador.Text, FilterType.String)

        If Nz(Me.cbxOpeTriangular.Value, EnumBoolean.None) <> EnumBoolean.None Then
            e.Filter.Add("OpeTriangular", FilterOperator.Equal, Me.cbxOpeTriangular.Value, FilterType.Boolean)
        End If

        If Nz(Me.cbxEnviar347.Value, EnumBoolean.None) <> EnumBoolean.None Then
            e.Filter.Add("Enviar347", FilterOperator.Equal, Me.cbxEnviar347.Value, FilterType.Boolean)
        End If
        If Nz(Me.cbxEnviar349.Value, EnumBoolean.None) <> EnumBoolean.None Then
            e.Filter.Add("Enviar349", FilterOperator.Equal, Me.cbxEnviar349.Value, FilterType.Boolean)
        End If
        If Nz(Me.cbxServicios349.Value, EnumBoolean.None) <> EnumBoolean.None Then
            e.Filter.Add("Servicios349", FilterOperator.Equal, Me.cbxServicios349.Value, FilterType.Boolean)
        End If

    End Sub

    ''' <summary>
    ''' Clearing the filter puts the yes/no combos back to None, so the next query stops filtering
    ''' on the marks.
    ''' </summary>
    Private Sub ActFacCom_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        InitFilterCriteria()
    End Sub
End Class
