' Shows a filtered list of contractor control records tied to OTs, with running totals of their
' hours and amounts. On load, the index combo is filled from an enum and a grid action is
' registered for opening the OT of the selected row. Before each query, QueryExecuting turns every
' search control into a filter. After the query, QueryExecuted sums six grid columns into the
' total boxes. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class CIOTControlContrata
    Inherits Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Carga los enumerados de los controles combo que lo precisan.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadEnums()
        ' The combo's Value later becomes the equality filter on the Indice column in
        ' QueryExecuting.
        Me.AdvIndiceOT.DataSource = New EnumData("enumtotipoot")
    End Sub

    ''' <summary>
    ''' Carga las acciones sobre el Grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGridActions()
        ' The action is added once, from Load, and runs AccionGridAbrirOT against whichever grid
        ' row is current.
        Me.Grid.Actions.Add("Abrir Orden Trabajo", AddressOf Me.AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
    End Sub


    ''' <summary>
    ''' Each box receives the Sum aggregate of one grid column over the loaded rows. It has to run
    ''' after the query, which is why QueryExecuted calls it.
    ''' </summary>
    Private Sub CalcularTotales()
        Me.nbxGridContratasCtlHoras.Value = Me.Grid.GetTotal(Me.Grid.Columns("HorasOperario"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxGridContratasCtlParadas.Value = Me.Grid.GetTotal(Me.Grid.Columns("HorasParada"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxGridContratasCtl.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxGridContratasCtlImpParadas.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImporteHoraParada"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxGridContratasCtlGastos.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImporteOtros"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxGridContratasCtlMat.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImporteMateriales"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub

    Private Sub AccionGridAbrirOT()
        ' Nz replaces a null IDOT on the current row with Nothing before it is passed to
        ' AccionAbrirOT.
        General.AccionAbrirOT(Cyrinex.Expertis.Engine.Global.Nz(Me.Grid.Value("IDOT"), Nothing))
    End Sub

#Region " Event Handlers "

    Private Sub CIActivoHora_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The DesignMode check keeps the designer from loading enum data and icons.
        If Not Me.DesignMode Then
            ' Configurar controles
            Me.LoadEnums()
            ' Configurar botones del grid
            Me.LoadGridActions()
        End If
    End Sub


    Private Sub CIActivoHora_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        'Call to the totals function
        Me.CalcularTotales()
    End Sub

#End Region

    Private Sub CIActivoHora_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Most search boxes contribute their Text, while the OT number and the index combo
        ' contribute their Value.
        e.Filter.Add("IdOperario", FilterOperator.Equal, Me.AdvOperario.Text)
        e.Filter.Add("IdContrata", FilterOperator.Equal, Me.AdvContrata.Text)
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

        ' Each date field gets two filters, a greater-or-equal from the first control and a
        ' less-or-equal from the second, so both ends of the range are inclusive.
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
        ' Limits the counter lookup to rows whose Entidad equals the type name of MntoOT, which is
        ' "MntoOT".
        e.Filter.Add(New StringFilterItem("Entidad", GetType(MntoOT).Name))
    End Sub

End Class
