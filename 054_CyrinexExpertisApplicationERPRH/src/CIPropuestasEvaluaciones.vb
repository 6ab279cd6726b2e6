' Lists risk-template detail lines proposed for evaluation and lets the user move the checked ones
' into an evaluation through a background task. On load, the form registers the toolbar action and
' the grid formats. If parameters were passed, it presets the detail id and runs the query at
' once. Each query is narrowed by the search controls, and the result gets an extra
' GenerarRevision column. The section and oficio search boxes cascade from the company chosen, and
' section from the company too.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.RH.ProcesosPlantillaRiesgos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CIPropuestasEvaluaciones

#Region "Constructor"

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region


#Region "Eventos"
    Private Sub CIPropuestasEvaluaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips the runtime setup in the designer.
        If DesignMode Then
            Exit Sub
        End If
        ' Formats are created before LoadParams because LoadParams may run the query and fill the
        ' grid.
        Call LoadToolbarActions()
        Call LoadFormatos()
        Call LoadParams()
    End Sub
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Trasladar a Evaluación", AddressOf AccionTrasladarAEvaluacion, ExpertisApp.GetIcon("", Nothing))
    End Sub
    Private Sub LoadParams()
        ' Without parameters, nothing is preset and no query is run on load.
        If Not IsNothing(Me.Params) Then
            Dim ht As Hashtable
            ht = Me.Params
            ' The caller must pass the detail id under the key IdPlantDetDeLosRiesgos.
            Me.advIdPlantillaDetalle.Text = ht("IdPlantDetDeLosRiesgos")
            Me.Execute()
        End If
    End Sub
    Private Sub LoadFormatos()
        GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.RH_PropuestasEvaluacion, True)
    End Sub
    Private Sub AccionTrasladarAEvaluacion()
        Dim objDt As DataTable
        Dim objDtTaskAddPEv As DataTable
        Dim drSrc As DataRow
        Dim ids() As Object
        Dim data As dataAddPlantillaEnEvaluacion

        objDt = Me.Grid.DataSource
        ' Clone copies only the columns, so the checked rows can be copied in with a matching
        ' ItemArray layout.
        objDtTaskAddPEv = objDt.Clone()

        ' The check filter is turned into an ADO filter expression, so only rows whose
        ' Expertis.CheckValue is True are copied.
        For Each drSrc In objDt.Select(New BooleanFilterItem("Expertis.CheckValue", True).Compose(New AdoFilterComposer))
            objDtTaskAddPEv.Rows.Add(drSrc.ItemArray)
        Next

        If Not objDtTaskAddPEv Is Nothing AndAlso objDtTaskAddPEv.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor

            ' Starts as an empty array and grows by one per row, so ids(i) matches row i of
            ' objDtTaskAddPEv.
            ids = New Object(-1) {}
            For Each drPE As DataRow In objDtTaskAddPEv.Rows
                ReDim Preserve ids(UBound(ids) + 1)
                ids(UBound(ids)) = drPE("IDPlantillaDetalle")
            Next
            data = New dataAddPlantillaEnEvaluacion(ids, objDtTaskAddPEv)

            ' The task receives both the ids and the copied rows.
            ExpertisApp.ExecuteTask(Of dataAddPlantillaEnEvaluacion)(AddressOf AñadirPlantillaEnEvaluacion, data)

            ' After the task, the checks are cleared and the query runs again so the grid shows
            ' the updated state.
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Grid.UnCheckAllRecords()
            Me.Execute()
        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CIPropuestasEvaluaciones_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Dim dt As DataTable
        Dim dr As DataRow


        dt = Grid.DataSource

        ' Adds a Boolean GenerarRevision column to the grid's table and sets it to True on every
        ' row returned.
        dt.Columns.Add("GenerarRevision", GetType(Boolean))

        For Each dr In dt.Rows
            dr("GenerarRevision") = True
        Next dr

    End Sub

    Private Sub CIPropuestasEvaluaciones_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The company, section, oficio and template values are passed as string filters.
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value, FilterType.String)
        e.Filter.Add("IDSeccion", FilterOperator.Equal, Me.advIdSeccion.Value, FilterType.String)
        e.Filter.Add("IDOficio", FilterOperator.Equal, Me.advIdOficio.Value, FilterType.String)
        e.Filter.Add("IDPlantilla", FilterOperator.Equal, Me.advIdPlantilla.Value, FilterType.String)

        ' Unlike the other ids, the detail id is filtered as a number.
        e.Filter.Add("IDPlantillaDetalle", FilterOperator.Equal, Me.advIdPlantillaDetalle.Value, FilterType.Number)

    End Sub

#End Region

#Region "Metodos"


    Private Sub advIdEmpresa_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) _
        Handles advIdEmpresa.SetPredefinedFilter

        ' Offers only companies flagged Prevencion.
        e.Filter.Add(New BooleanFilterItem("Prevencion", True))
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) _
        Handles advIdSeccion.SetPredefinedFilter
        ' Limits sections to the chosen company, and to those flagged Prevencion.
        e.Filter.Add(New StringFilterItem("IdEmpresa", advIdEmpresa.Value))
        e.Filter.Add(New BooleanFilterItem("Prevencion", True))

    End Sub

    Private Sub advIdOficio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) _
        Handles advIdOficio.SetPredefinedFilter
        ' Limits oficios to the chosen company and section.
        e.Filter.Add(New StringFilterItem("IdEmpresa", advIdEmpresa.Value))
        e.Filter.Add(New StringFilterItem("IdSeccion", advIdSeccion.Value))

    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Only rows with an evaluation id are restyled. The style name is built from that id, so
        ' IDEvaluacion 3 looks up FormatStyles("FMT3") for both cells.
        If Length(e.Row.Cells("IDEvaluacion").Value) > 0 Then
            ' Evaluaciones.
            e.Row.Cells("IDEvaluacion").FormatStyle = Me.Grid.FormatStyles("FMT" & e.Row.Cells("IDEvaluacion").Value)
            e.Row.Cells("NivelEvaluacion").FormatStyle = Me.Grid.FormatStyles("FMT" & e.Row.Cells("IDEvaluacion").Value)
        End If
    End Sub

#End Region

End Class
