' Option Compare Text makes string comparisons in this file case-insensitive. The screen builds an
' in-progress inventory from a filter taken from its search controls and an inventory date, runs
' OrdenRuta.InventarioEnCurso through ExpertisApp.ExecuteTask, and binds the returned DataTable to
' the grid. Data has to reach the grid first, because the totals are summed from grid columns
' afterwards. The QueryExecuting and QueryExecuted events keep that order. Grid actions open
' related forms filtered by the selected row, and the family and subfamily lookups are narrowed by
' the type and family already chosen.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX

Public Class CIInventarioEnCurso

#Region " Atributos"

#End Region

#Region " Métodos "

    ' Contruye las acciones que va a realizar la herramienta.
    Protected Overridable Sub LoadGridActions()

        ' Each action handler reads its keys from the current grid row when invoked. The order of
        ' the Add calls sets the menu order, and AddSeparator groups the entries.
        Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Grid.Actions.Add("Abrir Orden", New ActionProcedure(AddressOf AccionAbrirOrden), ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Control OF's por Operación", New ActionProcedure(AddressOf AccionAbrirControlOFOperacion), ExpertisApp.GetIcon("xControlOperacion.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Movimientos Asociados a la OF", New ActionProcedure(AddressOf AccionAbrirMvtosOF), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Grid.Actions.Add("Abrir Movimientos Asociados a la Operación", New ActionProcedure(AddressOf AccionAbrirMvtosOperacion), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Coste Real OF", New ActionProcedure(AddressOf AccionAbrirCosteRealOF), ExpertisApp.GetIcon("xCosteRealOF.ico", Nothing))

    End Sub

    ' Carga los enumerados.
    Protected Overridable Sub LoadEnums()
        ' Fills the TipoOperacion column's value list from the enumtrTipoOperacion enum, so stored
        ' codes show as enum entries.
        EnumData.PopulateValueList("enumtrTipoOperacion", Grid.Columns("TipoOperacion"))
    End Sub

    Protected Overridable Sub CalcularInventarioEnCurso()
        ' The inventory date and the filter travel together in one DataInventarioEnCurso object.
        ' Nz hands over Nothing when no inventory date is picked.
        Dim data As New OrdenRuta.DataInventarioEnCurso(Nz(clbFechaInventario.Value, Nothing), CrearFiltroInventarioEnCurso)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of OrdenRuta.DataInventarioEnCurso, DataTable)(AddressOf OrdenRuta.InventarioEnCurso, data)
        ' Edit events are bound to the table before it becomes the grid's data source.
        BindEditEvents(dt)
        Grid.DataSource = dt
    End Sub

    ''' <summary>
    ''' Each control adds a condition only when it holds a value, so empty controls return an empty
    ''' filter with no restriction. A "from" control gives &gt;= and a "to" control gives &lt;=. For
    ''' example, orders 100 to 200 yield IDOrden &gt;= 100 and IDOrden &lt;= 200, which includes
    ''' both ends.
    ''' </summary>
    Protected Overridable Function CrearFiltroInventarioEnCurso() As Filter
        Dim Fil As New Filter
        If Length(ClbFechaInicioDesde.Value) > 0 Then Fil.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, ClbFechaInicioDesde.Value, FilterType.DateTime)
        If Length(ClbFechaInicioHasta.Value) > 0 Then Fil.Add("FechaInicio", FilterOperator.LessThanOrEqual, ClbFechaInicioHasta.Value, FilterType.DateTime)

        ' The article condition compares against the control's Text, while the other controls use
        ' Value.
        If Length(AdvArticulo.Value) > 0 Then Fil.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        If Length(AdvOrdenDesde.Value) > 0 Then Fil.Add("IDOrden", FilterOperator.GreaterThanOrEqual, AdvOrdenDesde.Value, FilterType.Numeric)
        If Length(AdvOrdenHasta.Value) > 0 Then Fil.Add("IDOrden", FilterOperator.LessThanOrEqual, AdvOrdenHasta.Value, FilterType.Numeric)
        If Length(AdvTipo.Value) > 0 Then Fil.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value, FilterType.String)
        If Length(AdvFamilia.Value) > 0 Then Fil.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Value, FilterType.String)
        If Length(AdvSubFamilia.Value) > 0 Then Fil.Add("IDSubFamilia", FilterOperator.Equal, AdvSubFamilia.Value, FilterType.String)

        Return Fil
    End Function

    ''' <summary>
    ''' Sums run over the rows currently in the grid. NtbTotales comes from the ValorRealTotal
    ''' column, not from adding the three boxes above it.
    ''' </summary>
    Protected Overridable Sub CalcularTotales()
        NtbTotalMateriales.Value = Grid.GetTotal(Grid.Columns("ValorRealMP"), AggregateFunction.Sum)
        NtbTotalOperaciones.Value = Grid.GetTotal(Grid.Columns("ValorRealOpe"), AggregateFunction.Sum)
        NtbSubContratacion.Value = Grid.GetTotal(Grid.Columns("ValorRealSubc"), AggregateFunction.Sum)

        NtbTotales.Value = Grid.GetTotal(Grid.Columns("ValorRealTotal"), AggregateFunction.Sum)
    End Sub

    Protected Overridable Sub AccionAbrirArticulo()
        ' Any open instance is closed first, so the form is opened afresh with the current row's
        ' filter.
        If ExpertisApp.IsFormOpen("MARTICULO") Then ExpertisApp.CloseForm("MARTICULO")
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirOrden()
        If ExpertisApp.IsFormOpen("MORDFABR") Then ExpertisApp.CloseForm("MORDFABR")
        ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, Grid.GetValue("IDOrden")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirControlOFOperacion()
        If ExpertisApp.IsFormOpen("MNTOCTLPOR") Then ExpertisApp.CloseForm("MNTOCTLPOR")
        ExpertisApp.OpenForm("MNTOCTLPOR", New FilterItem("IDOrden", FilterOperator.Equal, Grid.GetValue("IDOrden")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirCosteRealOF()
        If ExpertisApp.IsFormOpen("MOFCREAL") Then ExpertisApp.CloseForm("MOFCREAL")
        ExpertisApp.OpenForm("MOFCREAL", New FilterItem("IDOrden", FilterOperator.Equal, Grid.GetValue("IDOrden")), Nothing, Nothing)
    End Sub


    Protected Overridable Sub AccionAbrirMvtosOF()
        Dim pks As New Hashtable

        ' The order number is passed in the key table (third argument) rather than as a filter.
        pks("NOrden") = Grid.GetValue("NOrden")

        If ExpertisApp.IsFormOpen("CIOFCTRLE") Then ExpertisApp.CloseForm("CIOFCTRLE")
        ExpertisApp.OpenForm("CIOFCTRLE", Nothing, pks, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirMvtosOperacion()
        Dim pks As New Hashtable

        ' Both keys are passed, narrowing the same form that AccionAbrirMvtosOF opens to one
        ' operation of the order.
        pks("IDOrdenRuta") = Grid.GetValue("IDOrdenRuta")
        pks("NOrden") = Grid.GetValue("NOrden")

        If ExpertisApp.IsFormOpen("CIOFCTRLE") Then ExpertisApp.CloseForm("CIOFCTRLE")
        ExpertisApp.OpenForm("CIOFCTRLE", Nothing, pks, Nothing)
    End Sub
#End Region

#Region " Eventos "

    Protected Overridable Sub CIInventarioEnCurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipped in the designer so enum loading and action setup run only at runtime.
        If Not DesignMode Then
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub CIInventarioEnCurso_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The grid is filled here, before the query completes, so the QueryExecuted handler finds
        ' data to total.
        CalcularInventarioEnCurso()
    End Sub

    Protected Overridable Sub CIInventarioEnCurso_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted
        CalcularTotales()
    End Sub

    Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' Limits the family lookup to the selected type. ForcePredefinedFilter is set even when no
        ' type is chosen.
        If Length(AdvTipo.Value) <> 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value, FilterType.String)          ' Filtro por tipo
        e.ForcePredefinedFilter = True
    End Sub

    Protected Overridable Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
        If Length(AdvTipo.Value) <> 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value, FilterType.String)          ' Filtro por tipo
        ' Subfamilies are narrowed by type and family, each only when that control has a value.
        If Length(AdvFamilia.Value) <> 0 Then e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Value, FilterType.String)    ' Filtro por familia
        e.ForcePredefinedFilter = True
    End Sub

#End Region

End Class
