' Shows a wine article's cost history as a query form built on CIMnto. On load it fills the
' enum-bound combos and the grid's deposit-type column, then registers three row actions. Before
' each query it turns the filter controls into conditions: ranges for calculation date and
' deposit, equality for the rest. Each action reads keys from the current grid row, closes the
' target form if it is open, and reopens it with those keys. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.DE

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
#End Region

Public Class BdgCIHistoricoCosteArticuloVino
    Inherits CIMnto

    ''' <summary>
    ''' Fills the data sources before adding the grid actions, so the combos and the grid column
    ''' have their lists before the user runs a query.
    ''' </summary>
    Protected Overridable Sub BdgCIHistoricoCosteArticuloVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.LoadEnums()

        Me.LoadGridActions()

    End Sub

    Protected Overridable Sub LoadEnums()

        CmbTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))

        ' The enumBoolean list includes SinValor, which the query handler treats as no Activo
        ' condition.
        cbxActivo.DataSource = New EnumData("enumBoolean")

        ' Maps the grid's TipoDeposito values to the enum's names, so the column shows text rather
        ' than raw values.
        EnumData.PopulateValueList( _
            GetType(Cyrinex.Expertis.Business.Bodega.TipoDeposito), _
            Grid.Columns("TipoDeposito"))

    End Sub

    Protected Overridable Sub LoadGridActions()

        Grid.Actions.Add("Abrir Artículo", _
        New ActionProcedure(AddressOf Me.AccionAbrirArticulo), _
        ExpertisApp.GetIcon("xArticulos.ico", Nothing))

        Grid.Actions.Add("Abrir Trazabilidad", _
        New ActionProcedure(AddressOf Me.AccionAbrirTrazabilidad), _
        ExpertisApp.GetIcon("xConsultaMovim.ico", Nothing))

        Grid.Actions.Add("Abrir Coste del Vino Detallado", _
        New ActionProcedure(AddressOf Me.AccionAbrirDesgloseCoste), _
        ExpertisApp.GetIcon("drink_red.ico", Nothing))

    End Sub

    Protected Overridable Sub BdgCIHistoricoCosteArticuloVino_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Both date bounds are inclusive. Because the Hasta control is pushed to 23:59:59, a Hasta
        ' of midnight still matches rows calculated later that same day.
        e.Filter.Add("FechaCalculo", FilterOperator.GreaterThanOrEqual, Me.cbxFechaCalculoDesde.Value)
        e.Filter.Add("FechaCalculo", FilterOperator.LessThanOrEqual, Me.cbxFechaCalculoHasta.Value)

        ' Deposit bounds are compared as numbers, so the range follows numeric order rather than
        ' text order.
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.CmbDepositoDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.CmbDepositoHasta.Value, FilterType.Numeric)

        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.CmbTipoDeposito.Value, FilterType.String)
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.CmbNave.Value, FilterType.Numeric)

        e.Filter.Add("IDArticuloVino", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.Numeric)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.Numeric)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.advIDAlmacen.Text, FilterType.Numeric)

        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.Numeric)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.Numeric)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.advSubFamilia.Text, FilterType.Numeric)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.Numeric)
        ' Nz maps an unset combo to SinValor, so the Activo condition is added only when the user
        ' picks a real true or false value.
        If Nz(Me.cbxActivo.Value, enumBoolean.SinValor) <> enumBoolean.SinValor Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        End If
        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.Numeric)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.Numeric)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.Numeric)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.Numeric)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.Numeric)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.Numeric)

    End Sub

    ''' <summary>
    ''' Handles both Validated and ValueChanged. Setting the value here raises ValueChanged again,
    ''' but the new time is 23:59:59, so the test fails and the handler does not loop. A value with
    ''' any time other than midnight is left as it is.
    ''' </summary>
    Protected Overridable Sub cbxFechaCalculoHasta_ValueChanged_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaCalculoHasta.Validated, cbxFechaCalculoHasta.ValueChanged
        If Length(Me.cbxFechaCalculoHasta.Value) > 0 Then
            Dim dtmHasta As DateTime = CDate(Me.cbxFechaCalculoHasta.Value)
            If dtmHasta.Hour = 0 AndAlso dtmHasta.Minute = 0 AndAlso dtmHasta.Second = 0 Then Me.cbxFechaCalculoHasta.Value = New DateTime(dtmHasta.Year, dtmHasta.Month, dtmHasta.Day, 23, 59, 59)
        End If
    End Sub

    Protected Overridable Sub AccionAbrirArticulo()

        Dim strFormName As String = "MARTICULO"

        'Si ya está abierto, lo cerramos
        If ExpertisApp.IsFormOpen(strFormName) Then
            ExpertisApp.CloseForm(strFormName)
        End If

        ' The row's IDArticuloVino is passed to the article form as its IDArticulo filter.
        ExpertisApp.OpenForm(strFormName, _
                             New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticuloVino")), Nothing, Nothing)

    End Sub

    Protected Overridable Sub AccionAbrirTrazabilidad()

        With Me.Grid

            ' Trazabilidad gets its keys as parameters in the hashtable, not as a filter item.
            Dim hsFiltro As New Hashtable()

            hsFiltro.Add("IDArticulo", .GetValue("IDArticuloVino"))
            hsFiltro.Add("Lote", .GetValue("Lote"))
            hsFiltro.Add("Producto", True)

            ' The checks run in this order so Equals is never called on Nothing. Only a real,
            ' non-empty wine Guid is passed, as a one-element IDVinos array.
            If .GetValue("IDVino") IsNot Nothing AndAlso Not IsDBNull(.GetValue("IDVino")) AndAlso Not .GetValue("IDVino").Equals(Guid.Empty) Then
                hsFiltro.Add("IDVinos", New Guid() {CType(.GetValue("IDVino"), Guid)})
            End If

            Const strTrazab As String = "BDGCITR"

            If ExpertisApp.IsFormOpen(strTrazab) Then
                ExpertisApp.CloseForm(strTrazab)
            End If

            ExpertisApp.OpenForm(strTrazab, Nothing, hsFiltro, Nothing)

        End With

    End Sub

    Protected Overridable Sub AccionAbrirDesgloseCoste()

        With Me.Grid

            Dim hsParams As New Hashtable()

            ' FechaHasta is passed only when the row has a calculation date. Otherwise the
            ' breakdown form gets no date limit from this row.
            If Length(.GetValue("FechaCalculo")) > 0 Then
                hsParams.Add("FechaHasta", .GetValue("FechaCalculo"))
            End If

            ' Without a wine on the row there is nothing to break down.
            If .GetValue("IDVino") Is Nothing OrElse IsDBNull(.GetValue("IDVino")) Then Exit Sub

            Const strInforme As String = "BDGCOSTE"

            If ExpertisApp.IsFormOpen(strInforme) Then
                ExpertisApp.CloseForm(strInforme)
            End If

            ' The breakdown form is filtered to exactly the row's wine Guid, and hsParams goes in
            ' as its parameters.
            ExpertisApp.OpenForm(strInforme, New GuidFilterItem("IDVino", FilterOperator.Equal, Me.Grid.GetValue("IDVino")), hsParams, Nothing)

        End With

    End Sub

End Class
