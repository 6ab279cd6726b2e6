' Lets the user filter a grid of OT records, tick rows, and pass them with a close date to
' MntoOT.CerrarOT. On load the form registers its action, fills the two combos and sets the
' default filter. Each query rebuilds its filter from the criteria controls, and clearing the
' filter restores the default. After a close run the ticks are cleared and the query runs again.
' Report output is limited to the ticked rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine.CI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CIOTCierre

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overridable Sub AgregarAcciones()
        ' The label is what the user sees in the form's action list, and choosing it runs
        ' CambiarEstadoCerrado.
        Me.FormActions.Add("Cambiar Estado a Cerrado", AddressOf Me.CambiarEstadoCerrado)
    End Sub

    ''' <summary>
    ''' Load calls this before LoadInitFilterCriteria, so CmbImpresa has its list before its default
    ''' is set.
    ''' </summary>
    Protected Overridable Sub AgregarEnumerados()
        Me.CmbIndiceOT.DataSource = EnumData.EnumView("enumtoTipoOT")
        Me.CmbImpresa.DataSource = EnumData.EnumView("enumboolean")
    End Sub

    ''' <summary>
    ''' Both means "no Impresa condition". FilterCleared also calls this, so a clear returns to Both
    ''' rather than leaving the combo blank.
    ''' </summary>
    Protected Overridable Sub LoadInitFilterCriteria()
        Me.CmbImpresa.Value = BusinessEnum.enumBoolean.Both
    End Sub

    ''' <summary>
    ''' Each From/Hasta date pair forms an inclusive range. For example, ClbFechaRealizacion on 1
    ''' March and ClbFechaRealizacionHasta on 31 March add &gt;= 1 March and &lt;= 31 March on
    ''' FechaRealizacion.
    ''' </summary>
    Protected Overridable Sub AgregarFiltros(ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDOT", FilterOperator.Equal, Me.AdvIDOT.Value, FilterType.Numeric)
        e.Filter.Add("IDEstadoOT", FilterOperator.Equal, Me.AdvIDEstadoOT.Value, FilterType.String)
        e.Filter.Add("IDTipoOT", FilterOperator.Equal, Me.AdvIDTipoOT.Value, FilterType.String)
        e.Filter.Add("Tipo", FilterOperator.Equal, Me.CmbIndiceOT.Value, FilterType.String)
        e.Filter.Add("IDPrioridad", FilterOperator.Equal, Me.AdvIDPrioridad.Value, FilterType.String)
        e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvIDActivo.Value, FilterType.String)
        e.Filter.Add("IDCentroCoste", FilterOperator.Equal, Me.AdvCentroCoste.Value, FilterType.String)
        e.Filter.Add("IDClaseActivo", FilterOperator.Equal, Me.AdvClaseActivo.Value, FilterType.String)
        e.Filter.Add("IDZona", FilterOperator.Equal, Me.AdvZona.Value, FilterType.String)
        e.Filter.Add("IDActivoComponente", FilterOperator.Equal, Me.AdvActivoComp.Value, FilterType.String)
        e.Filter.Add("FechaRealizacion", FilterOperator.GreaterThanOrEqual, Me.ClbFechaRealizacion.Value, FilterType.DateTime)
        e.Filter.Add("FechaRealizacion", FilterOperator.LessThanOrEqual, Me.ClbFechaRealizacionHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, Me.ClbFechaSolicitud.Value, FilterType.DateTime)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, Me.ClbFechaSolicitudHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.ClbFechaInicio.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.ClbFechaInicioHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDPreventivo", FilterOperator.Equal, Me.AdvIDPreventivo.Value, FilterType.String)
        e.Filter.Add("IDRutaOT", FilterOperator.Equal, Me.AdvRuta.Value, FilterType.String)
        ' Both stands for either value, so a condition is added only for a definite true or false.
        If Me.CmbImpresa.Value <> BusinessEnum.enumBoolean.Both Then
            e.Filter.Add("Impresa", FilterOperator.Equal, Me.CmbImpresa.Value, FilterType.Boolean)
        End If
    End Sub

    Protected Overridable Sub CambiarEstadoCerrado()
        If ExistenLineasSeleccionadas(Me.Grid) Then
            Dim oDatos As Cyrinex.Expertis.Business.Mnto.MntoOT.DatosCerrarOT = New Cyrinex.Expertis.Business.Mnto.MntoOT.DatosCerrarOT
            ' With no close date chosen, today's date at midnight is used.
            oDatos.FechaCierre = CDate(Nz(Me.ClbFechaCierre.Value, Date.Today.Date))
            ' Only the ticked rows go to CerrarOT, not the whole grid.
            oDatos.Dt = Me.Grid.CheckedRecords
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Any exception from the task is caught below and shown as an error message
                ' instead of ending the action.
                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.MntoOT.DatosCerrarOT)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOT.CerrarOT, oDatos)
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.")
            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Resetting in Finally restores the cursor after both success and failure.
                Me.Cursor = Cursors.Default
            End Try
            ' This runs whether or not the close failed, so ticks are always dropped and the grid
            ' is re-queried to show the rows' current state.
            Me.Grid.UnCheckAllRecords()
            Me.ExecuteQuery.InvokeOnClick()
        End If
    End Sub

    Protected Overridable Sub CIOTCierre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This skips setup in the designer, where the enum and action calls are not needed.
        If Not Me.DesignMode Then
            Me.AgregarAcciones()
            Me.AgregarEnumerados()
            Me.LoadInitFilterCriteria()
        End If
    End Sub

    Private Sub CIOTCierre_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' e is passed ByRef so AgregarFiltros can add conditions to the filter this query uses.
        Me.AgregarFiltros(e)
    End Sub

    Private Sub CIOTCierre_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.LoadInitFilterCriteria()
    End Sub

    Protected Overridable Sub CIOTCierre_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' The report gets one IDOT condition per ticked order, joined with Or, so it selects
        ' every ticked order. With nothing ticked, no IDOT condition is added.
        Dim selecteditems As Boolean = ExistenLineasSeleccionadas(Me.Grid)
        If selecteditems Then
            Dim dr As DataRow
            Dim fOT As New Filter(FilterUnionOperator.Or)
            For Each dr In Me.Grid.CheckedRecords.Rows
                fOT.Add("IDOT", FilterOperator.Equal, dr("IDOT"))
            Next
            e.Filter.Add(fOT)
        End If
    End Sub
End Class
