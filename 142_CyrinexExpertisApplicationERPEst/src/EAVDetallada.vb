' Queries delivery-note lines with many optional filter controls, shows them in a grid and totals
' quantity and amount underneath. On load, the form fills the boolean combos, adds a grid action,
' reads the amount decimals for currencies A and B, sets default criteria, and then reads any
' Params, which may run the query at once. QueryExecuting picks the view for the chosen currency
' and builds the filter. QueryExecuted sums the grid columns and rounds the amount with the
' decimals read at load.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

Partial Public Class EAVDetallada

    ''' <summary>
    ''' Taken from Params. When it is nonzero it is copied into FwIIdObra before every query, so
    ''' clearing the filters does not lose it.
    ''' </summary>
    Private mintIDObra As Int32
    ''' <summary>
    ''' Decimal places for amounts in currency A and currency B. QueryExecuted uses one of them to
    ''' round the total amount.
    ''' </summary>
    Private mintRedondeoA As Int32
    Private mintRedondeoB As Int32

    Private Sub EAVDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' LoadParams runs last because it can call Execute, which needs the combos, the rounding
        ' decimals and the default criteria to be ready.
        Me.LoadEnum()
        Me.LoadGridActions()
        Me.LoadMonedasInternas()
        Me.InitFilterCriteria()
        Me.LoadParams()

    End Sub

    Private Sub LoadEnum()
        FwIFacturable.DataSource = New EnumData("enumBoolean")
        cmbEmpresaGrupo.DataSource = New EnumData("enumboolean")
    End Sub

    Private Sub InitFilterCriteria()
        ' enumBoolean.All means "no restriction". QueryExecuting adds the Facturable and
        ' EmpresaGrupo filters only when the value differs from All.
        FwIFacturable.Value = enumBoolean.All
        cmbEmpresaGrupo.Value = enumBoolean.All
        ' Currency A is the default, so the A view and the A rounding are used unless fwiMonedaB
        ' is checked.
        fwiMonedaA.Checked = True
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add(New Cyrinex.Expertis.Engine.UI.Action("Ver Albarán", AddressOf VerAlbaran, ExpertisApp.GetIcon("xAlbaranesVenta.ico", Nothing)))
    End Sub

    Private Sub LoadMonedasInternas()

        Dim objMoneda As Moneda = New Moneda

        ' Both tasks are called with Nothing as their Date argument, and only the amount decimals
        ' are kept.
        mintRedondeoA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).NDecimalesImporte
        mintRedondeoB = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing).NDecimalesImporte

    End Sub

    Private Sub LoadParams()

        If Not IsNothing(Me.Params) Then
            Me.mintIDObra = Me.Params("IDObra")

            Dim params As Hashtable = CType(Me.Params, Hashtable)
            ' IDArticulo takes precedence over IDCliente. Setting both range bounds to the same
            ' article, for example X, turns the range into >= X and <= X, which matches only that
            ' article.
            If params.ContainsKey("IDArticulo") Then

                fwiArticuloDesde.Text = params("IDArticulo")
                fwiArticuloDesde.Value = params("IDArticulo")
                fwiArticuloHasta.Text = params("IDArticulo")
                fwiArticuloHasta.Value = params("IDArticulo")

            ElseIf params.ContainsKey("IDCliente") Then

                fwiCliente.Text = params("IDCliente")
                fwiCliente.Value = params("IDCliente")

            End If
            ' The query runs immediately whenever Params exist, even if neither key is present.
            Me.Execute()
        End If

    End Sub

    Private Sub VerAlbaran()
        ' Opens the "MALB" form filtered to the IdAlbaran of the current grid row.
        ExpertisApp.OpenForm("MALB", New NumberFilterItem("IdAlbaran", FilterOperator.Equal, Grid.Value("IdAlbaran")), Nothing, Nothing)
    End Sub

    Private Sub EAVDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        If Me.mintIDObra <> 0 Then
            Me.FwIIdObra.Value = Me.mintIDObra
        End If

        ' The view is chosen on every query, so switching currency takes effect on the next
        ' Execute.
        Grid.ViewName = "VFrmEstadisticaAVDetalladaA"

        If fwiMonedaB.Checked Then
            Grid.ViewName = "VFrmEstadisticaAVDetalladaB"
        End If

        ' Article bounds are compared as strings, so their ordering is textual rather than
        ' numeric.
        e.Filter.Add("IdArticulo", FilterOperator.GreaterThanOrEqual, fwiArticuloDesde.Text, FilterType.String)
        e.Filter.Add("IdArticulo", FilterOperator.LessThanOrEqual, fwiArticuloHasta.Text, FilterType.String)

        If fwiDescArticulo.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("DescArticulo", fwiDescArticulo.Text))
        End If

        e.Filter.Add("IDObra", FilterOperator.Equal, FwIIdObra.Value, FilterType.Numeric)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, FwiFamilia.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text, FilterType.String)
        e.Filter.Add("IDClienteGrupo", FilterOperator.Equal, advsGrupoCliente.Text, FilterType.String)
        e.Filter.Add("IdCliente", FilterOperator.Equal, fwiCliente.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, FwILote.Text, FilterType.String)
        e.Filter.Add("NAlbaran", FilterOperator.GreaterThanOrEqual, fwiAlbaranDesde.Value, FilterType.String)
        e.Filter.Add("NAlbaran", FilterOperator.LessThanOrEqual, fwiAlbaranHasta.Value, FilterType.String)

        If FwIFacturable.Value <> enumBoolean.All Then
            e.Filter.Add("Facturable", FilterOperator.Equal, FwIFacturable.Value, FilterType.Boolean)
        End If
        e.Filter.Add("IDTrabajo", FilterOperator.Equal, FwIIDTrabajo.Value, FilterType.Numeric)

        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.DateTime)

        e.Filter.Add("IDTipoAlbaran", FilterOperator.Equal, FwITipoAlbaran.Text, FilterType.String)

        If cmbEmpresaGrupo.Value <> enumBoolean.All Then
            e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, cmbEmpresaGrupo.Value, FilterType.Numeric)
        End If

    End Sub

    Private Sub EAVDetallada_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' Totals are taken from the grid's loaded rows after the query completes, summing the
        ' QServida and ImporteTotal columns.
        Dim totalCantidad As Double = CDbl(Grid.GetTotal(Grid.Columns("QServida"), Janus.Windows.GridEX.AggregateFunction.Sum))
        Dim totalImporte As Double = CDbl(Grid.GetTotal(Grid.Columns("ImporteTotal"), Janus.Windows.GridEX.AggregateFunction.Sum))
        FwiTotalCantidad.Value = totalCantidad
        ' Rounding follows the currency option. If fwiMonedaA is checked, the A decimals are used;
        ' otherwise the B decimals are used.
        If Me.fwiMonedaA.Checked Then
            FwiTotalImporte.Value = xRound(totalImporte, Me.mintRedondeoA)
        Else
            FwiTotalImporte.Value = xRound(totalImporte, Me.mintRedondeoB)
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' After the base clear, the defaults are reapplied. The date textboxes are then cleared
        ' explicitly.
        Me.InitFilterCriteria()
        Me.fwiFechaDesde.TextBox.Clear()
        Me.fwiFechaHasta.TextBox.Clear()

    End Sub

    Private Sub FwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiFamilia.SetPredefinedFilter
        ' Restricts the family search to the selected type when one has been entered.
        If fwiTipo.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, fwiTipo.Text))
        End If
    End Sub
End Class
