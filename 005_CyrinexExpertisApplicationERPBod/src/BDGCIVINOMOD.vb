' Drives a search screen over records: when the form loads, it binds the TipoDeposito enum to the
' deposit-type selector and to the grid column of the same name, and adds a grid action that opens
' the BDGOPERCN form for the selected row. While the user fills the criteria, the family and
' subfamily search boxes are narrowed by the type and family already entered. Before each query,
' every criteria control is turned into one filter condition on the query. When the filter is
' cleared, the two date boxes are also emptied.
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgCIVinoMOD

#Region " Windows Form Designer generated code "

    Private Sub LoadEnums()
        ' The combo and the grid column both come from the same enum, so the value chosen for
        ' filtering matches the values the grid shows.
        Me.cbxTipoDep.DataSource = New EnumData(GetType(TipoDeposito))
        EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDeposito"))
    End Sub

    Private Sub LoadGridActions()
        ' The action reads the NOperacion value of whichever grid row is current at the moment it
        ' is clicked.
        Me.Grid.Actions.Add("Ver Operación", New Engine.UI.ActionProcedure(AddressOf AccionVerOperacion), ExpertisApp.GetIcon("data_replace.ico", Nothing))
    End Sub

    Private Sub AccionVerOperacion()
        ' Rows without an operation number do nothing, rather than opening the form with an empty
        ' filter.
        If Length(Grid.GetValue("NOperacion")) > 0 Then
            ExpertisApp.OpenForm("BDGOPERCN", New Engine.FilterItem("NOperacion", Engine.FilterOperator.Equal, Grid.GetValue("NOperacion")), Nothing, Nothing)
        End If
    End Sub

#End Region

    Private Sub BdgCIVinoMOD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Limits family lookups to the selected type; with no type entered, all families are
        ' offered.
        If Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If
    End Sub

    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter

        ' Type and family are tested separately, so a family alone or a type alone still narrows
        ' the subfamily list.
        If Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If

        If Length(Me.advIDFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Text)
        End If

    End Sub

    Private Sub BdgCIVinoMOD_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        e.Filter.Add("NOperacion", FilterOperator.Equal, Me.AdvNOperacion.Text, FilterType.String)
        ' Each date bound is inclusive and optional, so setting only the start date gives an
        ' open-ended range from that day.
        If Length(Me.clbFechadesde.Value) > 0 Then
            e.Filter.Add("FechaOperacion", FilterOperator.GreaterThanOrEqual, Me.clbFechadesde.Value, FilterType.Date)

        End If
        If Length(Me.clbFechaHasta.Value) > 0 Then
            e.Filter.Add("FechaOperacion", FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value, FilterType.Date)
        End If
        e.Filter.Add("TipoOperacion", FilterOperator.Equal, Me.AdvTipoOperacion.Text, FilterType.String)
        e.Filter.Add("Articulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.String)
        e.Filter.Add("Tipo", FilterOperator.Equal, Me.advIDTipo.Text, FilterType.String)
        e.Filter.Add("Familia", FilterOperator.Equal, Me.advIDFamilia.Text, FilterType.String)
        e.Filter.Add("Subfamilia", FilterOperator.Equal, Me.advIDSubfamilia.Text, FilterType.String)
        e.Filter.Add("Deposito", FilterOperator.Equal, Me.advDeposito.Text, FilterType.String)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDep.Value, FilterType.String)
        e.Filter.Add("Operario", FilterOperator.Equal, Me.AdvOperario.Text, FilterType.String)
        e.Filter.Add("Categoria", FilterOperator.Equal, Me.AdvCategoria.Text, FilterType.String)
        e.Filter.Add("Oficio", FilterOperator.Equal, Me.AdvOficio.Text, FilterType.String)
        e.Filter.Add("Hora", FilterOperator.Equal, Me.AdvHora.Text, FilterType.String)

    End Sub

    Private Sub BdgCIVinoMOD_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' The date boxes are cleared through their TextBox parts.
        clbFechadesde.TextBox.Clear()
        clbFechaHasta.TextBox.Clear()
    End Sub

End Class
