' Works as a search form over work-order records: loading fills a type combo, adds a grid action
' that opens the selected row, and presets a default counter. Before each query runs, the base
' form's QueryExecuting event passes the query arguments to AgregarFiltros, which turns every
' search control into a filter on them. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class CIComOT
    Inherits CIMnto

    Private Sub LoadEnums()
        CmbIndice.DataSource = New EnumData("enumtoTipoOT")
    End Sub

    ''' <summary>
    ''' Matching fields get Equal filters, and each date field gets an inclusive range built from a
    ''' pair of controls, a from value with GreaterThanOrEqual and an until value with
    ''' LessThanOrEqual.
    ''' </summary>
    Private Sub AgregarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDOT", FilterOperator.Equal, AdvOT.Value, FilterType.String)
        e.Filter.Add("IDEstadoOT", FilterOperator.Equal, AdvEstadoOT.Text, FilterType.String)
        e.Filter.Add("IDTipoOT", FilterOperator.Equal, AdvTipoOT.Text, FilterType.String)
        e.Filter.Add("Tipo", FilterOperator.Equal, CmbIndice.Value, FilterType.Numeric)
        e.Filter.Add("IDPreventivo", FilterOperator.Equal, AdvPreventivo.Text, FilterType.String)
        e.Filter.Add("IDContador", FilterOperator.Equal, AdvContador.Text, FilterType.String)
        e.Filter.Add("IDActivo", FilterOperator.Equal, AdvActivo.Text, FilterType.String)
        e.Filter.Add("IDCentroCoste", FilterOperator.Equal, AdvCentroCoste.Text, FilterType.String)
        e.Filter.Add("IDClaseActivo", FilterOperator.Equal, AdvClaseActivo.Text, FilterType.String)
        e.Filter.Add("IDZona", FilterOperator.Equal, AdvZona.Text, FilterType.String)
        e.Filter.Add("IDActivoComponente", FilterOperator.Equal, AdvActivoComponente.Text, FilterType.String)
        e.Filter.Add("IDRutaOT", FilterOperator.Equal, AdvRutaOT.Text, FilterType.String)
        e.Filter.Add("FechaRealizacion", FilterOperator.GreaterThanOrEqual, ClbFechaRealizacion.Value, FilterType.DateTime)
        e.Filter.Add("FechaRealizacion", FilterOperator.LessThanOrEqual, ClbFechaRealizacionHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, ClbFechaSolicitud.Value, FilterType.DateTime)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, ClbFechaSolicitudHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, ClbFechaInicio.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, ClbFechaInicioHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, ClbFechaCierre.Value, FilterType.DateTime)
        e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, ClbFechaCierreHasta.Value, FilterType.DateTime)
        ' The description and text searches are added only when their box holds text, wrapped in %
        ' so they match anywhere in the field, for example "pump" becomes "%pump%".
        If Length(TxtDescOT.Text) > 0 Then e.Filter.Add(New LikeFilterItem("DescOT", "%" & TxtDescOT.Text & "%"))
        If Length(TxtTexto.Text) > 0 Then e.Filter.Add(New LikeFilterItem("Texto", "%" & TxtTexto.Text & "%"))
    End Sub

    Private Sub LoadContador()
        ' Asks the application to run the default-counter lookup for the "MntoOT" key and shows
        ' the CounterID it returns in the counter search box.
        Dim DefaultCounter As Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, "MntoOT")
        AdvContador.Value = DefaultCounter.CounterID
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
    End Sub

    Private Sub AccionGridAbrirOT()
        ' Nz passes Nothing when the selected row has no IDOT value.
        General.AccionAbrirOT(Nz(Grid.Value("IDOT"), Nothing))
    End Sub

    Private Sub CIComOT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Keeps the combo, grid and counter loading from running while the form is open in the
        ' designer.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
            LoadContador()
        End If
    End Sub

    Private Sub CIComOT_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AgregarFiltros(e)
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Limits the counter search to counters whose Entidad equals this form's EntityName.
        e.Filter.Add(New StringFilterItem("Entidad", Me.EntityName))
    End Sub
End Class
