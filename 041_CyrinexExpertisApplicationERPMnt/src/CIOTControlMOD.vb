' Lists work-order hour records in a grid and lets the user narrow them with many search controls.
' Before each query, the QueryExecuting handler turns every control into a filter condition. After
' each query, four total boxes are refilled from column sums of the returned rows. On load,
' outside design mode, the index selector gets its enumeration and the grid gets an action that
' opens the work order of the current row.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine

Public Class CIOTControlMOD

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the index selector from the "enumtotipoot" enumeration, whose chosen Value becomes the
    ''' Indice filter.
    ''' </summary>
    Private Sub LoadEnums()
        AdvIndiceOT.DataSource = New EnumData("enumtotipoot")
    End Sub

    ''' <summary>
    ''' The action reads the IDOT of whichever row is current when the user runs it, not when it is
    ''' registered.
    ''' </summary>
    Private Sub LoadGridActions()

        Me.Grid.Actions.Add("Abrir Orden Trabajo", _
              New ActionProcedure(AddressOf AccionGridAbrirOT), _
              ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    ''' <summary>
    ''' Called from QueryExecuted so the totals always match the rows just loaded; each box takes
    ''' the Sum aggregate of one grid column, e.g. HorasOperario rows of 2 and 3.5 give 5.5.
    ''' </summary>
    Private Sub CalcularTotales()
        Me.nbxTotalHorasOperario.Value = grid.GetTotal(grid.Columns("HorasOperario"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalHorasParada.Value = grid.GetTotal(grid.Columns("HorasParada"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalImporteOperario.Value = grid.GetTotal(grid.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalImporteParada.Value = grid.GetTotal(grid.Columns("ImporteHoraParada"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub

    Private Sub AccionGridAbrirOT()
        ' Nz turns a null IDOT into Nothing before it is passed on.
        General.AccionAbrirOT(Nz(Me.grid.Value("IDOT"), Nothing))
    End Sub

    Private Sub CIActivoHora_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so enum data and icon lookups run only at runtime.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
        End If
    End Sub


    Private Sub CIActivoHora_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        CalcularTotales()
    End Sub

    Private Sub CIActivoHora_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Equality conditions, one per search control, keyed by the column each control matches.
        e.Filter.Add("IdOperario", FilterOperator.Equal, Me.AdvOperario.Text)
        e.Filter.Add("IdOficio", FilterOperator.Equal, Me.AdvOficio.Text)
        e.Filter.Add("IdCategoria", FilterOperator.Equal, Me.AdvCategoria.Text)
        e.Filter.Add("IdOT", FilterOperator.Equal, Me.AdvNROT.Value)
        e.Filter.Add("IdEstadoOT", FilterOperator.Equal, Me.AdvEstadoOT.Text)
        e.Filter.Add("IdTipoOT", FilterOperator.Equal, Me.AdvTipoOT.Text)
        e.Filter.Add("Indice", FilterOperator.Equal, Me.AdvIndiceOT.Value)
        e.Filter.Add("IdActivo", FilterOperator.Equal, Me.AdvActivo.Text)
        e.Filter.Add("IdCentroCoste", FilterOperator.Equal, Me.AdvCentroCoste.Text)
        e.Filter.Add("IdClaseActivo", FilterOperator.Equal, Me.AdvClaseActivo.Text)
        e.Filter.Add("IdZona", FilterOperator.Equal, Me.AdvZona.Text)
        e.Filter.Add("IdContador", FilterOperator.Equal, Me.AdvContador.Text)
        ' Each date field gets a lower and an upper bound, both inclusive, so a FechaControl range
        ' from the 1st to the 31st keeps records on both end days.
        e.Filter.Add("FechaControl", FilterOperator.GreaterThanOrEqual, Me.ClbFechaControl.Value)
        e.Filter.Add("FechaControl", FilterOperator.LessThanOrEqual, Me.ClbFechaControlHasta.Value)
        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, Me.ClbFechaSolicitudDesde.Value)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, Me.ClbFechaSolicitudHasta.Value)
        e.Filter.Add("FechaRealizacion", FilterOperator.GreaterThanOrEqual, Me.ClbFechaPlanifDesde.Value)
        e.Filter.Add("FechaRealizacion", FilterOperator.LessThanOrEqual, Me.ClbFechaPlanifHasta.Value)
        e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, Me.ClbFechaCierreDesde.Value)
        e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, Me.ClbFechaCierreHasta.Value)
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Restricts the counter search to counters whose Entidad equals the MntoOT type name,
        ' taken from the type so it follows any rename.
        e.Filter.Add(New StringFilterItem("Entidad", GetType(MntoOT).Name))
    End Sub

End Class
