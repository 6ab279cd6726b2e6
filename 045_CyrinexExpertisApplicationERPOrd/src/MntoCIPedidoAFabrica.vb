' A search form that filters order records by order range, article, centre, client, origin order
' and state, and opens related forms from the result grid. On load it fills the three state combos
' from one enum, presets two excluded states and registers the grid actions. Each query execution
' adds one filter per search control to the event's filter collection. Clearing the filter
' restores the exclusion defaults, and the two order controls keep the range ordered.
#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

#End Region

#Region "Class MntoCIPedidoAFabrica"

Partial Public Class MntoCIPedidoAFabrica

#Region "Constructores"

    ''' <summary>
    ''' Constructor de la clase
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    <DebuggerStepThrough()>
    Public Sub New()
        MyBase.New()

        ' InitializeComponent creates the controls that the Load handler and the filter methods
        ' later read.
        Me.InitializeComponent()
    End Sub

#End Region

#Region "Métodos"

    Private Sub LoadEnums()
        Me.CmbEstadoDif1.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif2.DataSource = New EnumData("enumofEstado")
        Me.CmbEstado.DataSource = New EnumData("enumofEstado")

        ' By default, records in states 4 and 5 are left out of results. LimpiarFiltros sets the
        ' same two values, so both places must change together.
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub
    ''' <summary>
    ''' The filters are added to the collection carried by the event arguments, so they apply to the
    ''' query that raised QueryExecuting.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        ' These two conditions form an inclusive range. For example, Desde 10 and Hasta 20 keep
        ' orders 10 through 20.
        e.Filter.Add("IDOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value, FilterType.Numeric)

        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("IdCentro", FilterOperator.Equal, Me.AdvIDCentro.Text, FilterType.String)
        e.Filter.Add("IdCliente", FilterOperator.Equal, Me.AdvIDCliente.Text, FilterType.String)

        e.Filter.Add("Pedido", FilterOperator.Equal, Me.AdvNOrigen.Text, FilterType.String)

        ' Three conditions on Estado combine: equal to the selected state, and different from each
        ' of the two excluded states.
        e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value, FilterType.Numeric)
        e.Filter.Add("Estado", FilterOperator.Distinct, Me.CmbEstadoDif1.Value, FilterType.Numeric)
        e.Filter.Add("Estado", FilterOperator.Distinct, Me.CmbEstadoDif2.Value, FilterType.Numeric)

    End Sub

    Private Sub LimpiarFiltros()
        ' This resets only the description labels and the two exclusion combos, and puts back the
        ' same defaults set by LoadEnums.
        Me.ULblIDArticulo.Text = String.Empty
        Me.ULblIDCentro.Text = String.Empty
        Me.ULblIDCliente.Text = String.Empty

        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub

#Region "Acciones"

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Articulo", AddressOf AccionAbrirArticulo)
        Me.Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente)
        Me.Grid.Actions.Add("Abrir Orden", AddressOf AccionAbrirOrden)
    End Sub

    Private Sub AccionAbrirArticulo()
        ' Each action reads a value from the grid's current row and opens the related maintenance
        ' form filtered on it.
        Dim filtro As New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo"))

        ExpertisApp.OpenForm("MARTICULO", filtro, Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirCliente()
        Dim filtro As New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente"))

        ExpertisApp.OpenForm("MCLIENTE", filtro, Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirOrden()
        Dim filtro As New FilterItem("NOrden", FilterOperator.Equal, Me.Grid.GetValue("NOrden"))

        ExpertisApp.OpenForm("MORDFABR", filtro, Nothing, Nothing)
    End Sub

#End Region
#End Region

#Region "Manejadores Eventos"

    Private Sub MntoCIPedidoAFabrica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    Private Sub MntoCIPedidoAFabrica_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub MntoCIPartesTrabajo_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub

    Private Sub FwIOrdenHasta_SelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenHasta.SelectionChanged

        ' The check runs only when both bounds have a value. For example, Desde 30 and Hasta 25
        ' shows the warning and returns focus to Hasta, but the value is not changed.
        If Engine.Global.Length(Me.AdvOrdenDesde.Value) > 0 And Engine.Global.Length(Me.AdvOrdenHasta.Value) > 0 Then

            If CLng(Me.AdvOrdenDesde.Value) > CLng(Me.AdvOrdenHasta.Value) Then
                ExpertisApp.GenerateMessage("La Orden Hasta no puede ser más pequeña que la Orden Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Me.AdvOrdenHasta.Focus()
            End If

        End If

    End Sub

    Private Sub FwIOrdenDesde_SelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenDesde.SelectionChanged
        If Engine.Global.Length(Me.AdvOrdenDesde.Value) > 0 Then
            ' Copying Desde into Hasta keeps the range valid. For example, choosing Desde 30 sets
            ' Hasta to 30, which the user can then widen.
            Me.AdvOrdenHasta.Value = Me.AdvOrdenDesde.Value
        End If
    End Sub

#End Region

End Class

#End Region
