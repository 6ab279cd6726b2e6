' Work-order maintenance form that lists orders matching many filter controls and acts on the rows
' the user checks. Loading registers the actions, binds the combos and sets the default filter.
' Each query turns the filter controls into criteria, and clearing the filter restores the
' default. The "Lanzar OT's" action sends the checked records to MntoOT.ImprimirOT, optionally
' opens the LSTMNTOOT report for them, then refreshes the grid. The report and export events work
' only on checked rows, and Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports System.Data.DataRow
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports Cyrinex.Expertis.Application.ERP.GlobalActions.General
Imports Cyrinex.Expertis.Application.ERP.GlobalActions.Enumerados

Partial Public Class CIOTImpresion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Métodos Generados"
    ''' <summary>
    ''' Registers the form-level action that runs CambiarEstadoImpresa over the checked grid rows.
    ''' </summary>
    Private Sub AgregarAcciones()
        'Agregamos las acciones propias
        Me.FormActions.Add("Lanzar OT's", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf CambiarEstadoImpresa))
    End Sub

    ''' <summary>
    ''' Registers a grid action with an icon that opens the work order of the current grid row.
    ''' </summary>
    Private Sub AgregarAccionesGrid()
        'Agregamos las acciones propias
        Me.Grid.Actions.Add("Abrir Orden Trabajo", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf GrdAccionVerOT), _
                            Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Must run before LoadInitFilterCriteria, which sets CmbImpresa.Value and needs this data
    ''' source to be bound first.
    ''' </summary>
    Private Sub AgregarEnumerados()
        'Asignación de los enumerados
        Me.CmbIndiceOT.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("EnumToTipoOT")
        Me.CmbImpresa.DataSource = EnumData.EnumView("EnumBoolean")
    End Sub

    Protected Overridable Sub LoadInitFilterCriteria()
        Me.CmbImpresa.Value = enumBoolean.Todos
    End Sub

    ''' <summary>
    ''' Each control maps to one column, and each pair of date controls gives an inclusive lower and
    ''' upper bound on the same column.
    ''' </summary>
    Private Sub AgregarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDOT", FilterOperator.Equal, AdvOT.Value, FilterType.String)
        e.Filter.Add("IDEstadoOT", FilterOperator.Equal, AdvEstadoOT.Text, FilterType.String)
        e.Filter.Add("IDTipoOT", FilterOperator.Equal, AdvTipoOT.Text, FilterType.String)
        e.Filter.Add("Tipo", FilterOperator.Equal, CmbIndiceOT.Value, FilterType.String)
        e.Filter.Add("IDPrioridad", FilterOperator.Equal, AdvPrioridad.Text, FilterType.String)
        e.Filter.Add("IDContador", FilterOperator.Equal, AdvContador.Text, FilterType.String)
        e.Filter.Add("IDActivo", FilterOperator.Equal, AdvActivo.Text, FilterType.String)
        e.Filter.Add("IDCentroCoste", FilterOperator.Equal, AdvCentroCoste.Text, FilterType.String)
        e.Filter.Add("IDClaseActivo", FilterOperator.Equal, AdvClaseActivo.Text, FilterType.String)
        e.Filter.Add("IDZona", FilterOperator.Equal, AdvZona.Text, FilterType.String)
        e.Filter.Add("IDActivoComponente", FilterOperator.Equal, AdvActivoComp.Text, FilterType.String)
        e.Filter.Add("FechaRealizacion", FilterOperator.GreaterThanOrEqual, ClbFechaRealizacion.Value, FilterType.Date)
        e.Filter.Add("FechaRealizacion", FilterOperator.LessThanOrEqual, ClbFechaRealizacionHasta.Value, FilterType.Date)
        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, ClbFechaSolicitud.Value, FilterType.Date)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, ClbFechaSolicitudHasta.Value, FilterType.Date)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, ClbFechaInicio.Value, FilterType.Date)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, ClbFechaInicioHasta.Value, FilterType.Date)
        e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, ClbFechaCierre.Value, FilterType.Date)
        e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, ClbFechaCierreHasta.Value, FilterType.Date)
        e.Filter.Add("IDPreventivo", FilterOperator.Equal, AdvPreventivo.Text, FilterType.String)
        e.Filter.Add("IDRutaOT", FilterOperator.Equal, AdvRuta.Text, FilterType.String)

        If CmbImpresa.Value <> EnumBoolean.Todos Then
            e.Filter.Add("Impresa", FilterOperator.Equal, CmbImpresa.Value, FilterType.Boolean)
        End If

    End Sub

    Private Sub CambiarEstadoImpresa()
        Dim msgResult As Integer
        Dim rOT As DataRow
        Dim oCrystalFilter As Filter
        Dim oReport As Report

        ' Does nothing unless at least one grid row is checked.
        If ExistenLineasSeleccionadas(Me.Grid) Then
            msgResult = ExpertisApp.GenerateMessage("Se procederá a cambiar el estado de las OT's seleccionadas y se generarán los correspondientes informes Correctivo/Preventivo.|¿Desea Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine)

            If msgResult = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The checked records are handed to the business method as a DataTable task while
                ' the wait cursor is shown.
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOT.ImprimirOT, Grid.CheckedRecords)
                Me.Cursor = Cursors.Default
                ' The print question is asked even after the update step, and answering No skips
                ' only the report.
                msgResult = ExpertisApp.GenerateMessage("¿Desea imprimir las OTs seleccionadas?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If msgResult = DialogResult.Yes Then
                    oReport = New Report("LSTMNTOOT")
                    ' Or-union with one IDOT item per checked row; for example, rows with IDOT 10
                    ' and 12 select orders with IDOT 10 or IDOT 12, and the filter is composed
                    ' into a Crystal selection formula.
                    oCrystalFilter = New Filter(FilterUnionOperator.Or)
                    For Each rOT In Grid.CheckedRecords.Select()
                        oCrystalFilter.Add(New NumberFilterItem("IDOT", rOT.Item("IDOT")))
                    Next
                    oReport.RecordSelectionFormula = oCrystalFilter.Compose(New CrystalFilterComposer("LSTMNTOOT"))

                    ' The same MonedaOT formula is set on the main report and on each named
                    ' subreport, so every subreport name here must exist in LSTMNTOOT.
                    oReport.Formulas("MonedaOT").Text = False.ToString
                    oReport.Subreports("Operarios").Formulas("MonedaOT").Text = False.ToString
                    oReport.Subreports("MaterialesConsumidos").Formulas("MonedaOT").Text = False.ToString
                    oReport.Subreports("Contratas").Formulas("MonedaOT").Text = False.ToString
                    oReport.Subreports("Gastos").Formulas("MonedaOT").Text = False.ToString
                    oReport.Subreports("TiempoParada").Formulas("MonedaOT").Text = False.ToString

                    ExpertisApp.OpenReport(oReport)

                End If
                ' Runs whether or not the report was opened, so the checks are cleared and the
                ' query is run again to reload the grid after the update.
                Grid.UnCheckAllRecords()
                Me.ExecuteQuery.InvokeOnClick()
            End If
        End If
    End Sub

    Private Sub GrdAccionVerOT()

        Dim intNroOT As Integer?
        ' Nz yields Nothing when the current row has no IDOT, so AccionAbrirOT receives an empty
        ' nullable value.
        intNroOT = Nz(Grid.Value("IDOT"), Nothing)
        AccionAbrirOT(intNroOT)

    End Sub

#End Region

#Region "Eventos del formulario"

    Private Sub CIOTImpresion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skips the runtime setup when the form is opened in the designer.
        If Not Me.DesignMode Then
            'Agregamos las acciones específicas del CI
            AgregarAcciones()
            AgregarAccionesGrid()
            'Agregamos la carga de enumerados
            AgregarEnumerados()
            LoadInitFilterCriteria()
        End If
    End Sub

    ''' <summary>
    ''' The framework passes the event arguments ByRef, so the criteria added here go into the query
    ''' that is about to run.
    ''' </summary>
    Private Sub CIOTImpresion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        'Agregamos los filtros definidos por el usuario
        AgregarFiltros(e)
    End Sub

    Private Sub CIOTImpresion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Export is cancelled when nothing is checked; otherwise the user is prompted for export
    ''' options.
    ''' </summary>
    Private Sub CIOTImpresion_SetReportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        If Me.Grid.CheckedRecordsCount > 0 Then

            e.Options.PromptUser = True
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub CIOTImpresion_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' Collects distinct non-null IDOT values from the checked rows; for example, rows with
        ' IDOT 5, 5 and null give {5}, which is added as a numeric in-list.
        Dim vT() As Object
        If Me.Grid.CheckedRecordsCount > 0 Then
            vT = (From fila As DataRow In Me.Grid.CheckedRecords _
                  Where Not fila.IsNull("IDOT") _
                  Select fila.Item("IDOT") Distinct).ToArray
            e.Filter.Add(New InListFilterItem("IDOT", vT, FilterType.Numeric))
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Limits the counter search to rows whose Entidad equals the type name "MntoOT".
        e.Filter.Add(New StringFilterItem("Entidad", GetType(MntoOT).Name))
    End Sub

#End Region

End Class
