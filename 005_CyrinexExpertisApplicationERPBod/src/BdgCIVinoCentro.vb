' Lets the user query and filter a grid of records by operation, date range, item, lot,
' classification, deposit, centre, incident and cost-imputation flag. On load it fills the
' enum-based combos and adds a grid action that opens the operation behind the selected row. The
' type, family and subfamily lookups narrow each other. When a query runs, the filter controls
' become conditions, and clearing the filter puts the dates and cost flag back to their load
' state. Option Compare Text makes string comparisons case-insensitive.
Option Compare Text

#Region " Imports " 

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAO
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

#End Region

Public Class BdgCIVinoCentro
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region "Carga formulario"
    Private Sub LoadEnums()

        ' The combo and the grid column are both filled from TipoDeposito, so they use the same
        ' values.
        cbxTipoDep.DataSource = New EnumData(GetType(TipoDeposito))
        EnumData.PopulateValueList(GetType(TipoDeposito), Me.Grid.Columns.Item("TipoDeposito"))

        CmbImputaCoste.DataSource = EnumData.EnumView("enumboolean")
        CmbImputaCoste.Value = enumBoolean.Todos

    End Sub

    Private Sub LoadGridActions()

        Grid.Actions.Add("Ver Operación", AddressOf AccionVerOperacion, ExpertisApp.GetIcon("data_replace.ico", Nothing))

    End Sub

    Private Sub AccionVerOperacion()

        ' The operation form opens only when the selected row has an operation number; otherwise
        ' the action does nothing.
        If Length(Grid.GetValue("NOperacion")) > 0 Then
            ExpertisApp.OpenForm("BDGOPERCN", New FilterItem("NOperacion", FilterOperator.Equal, Grid.GetValue("NOperacion")), Nothing, Nothing)
        End If

    End Sub

    Private Sub BdgCIVinoCentro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.LoadEnums()
        Me.LoadGridActions()

    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter

        ' Limits the family lookup to the chosen type; with no type chosen, all families are
        ' offered.
        If Length(advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advIDTipo.Text)
        End If

    End Sub

    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter

        ' A subfamily lookup is narrowed by the type, the family or both, whichever have been
        ' filled.
        If Length(advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advIDTipo.Text)
        End If
        If Length(advIDFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, advIDFamilia.Text)
        End If

    End Sub
#End Region

#Region "QueryExecuting - FilterCleared"
    Private Sub BdgCIVinoCentro_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("NOperacion", FilterOperator.Equal, AdvNOperacion.Text, FilterType.String)
        ' Each date bound is added only if it has a value and is inclusive, so either end of the
        ' range can stay open.
        If Length(clbFechadesde.Value) > 0 Then
            e.Filter.Add("FechaOperacion", FilterOperator.GreaterThanOrEqual, clbFechadesde.Value, FilterType.Date)
        End If
        If Length(clbFechaHasta.Value) > 0 Then
            e.Filter.Add("FechaOperacion", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.Date)
        End If
        e.Filter.Add("TipoOperacion", FilterOperator.Equal, AdvTipoOperacion.Text, FilterType.String)
        e.Filter.Add("Articulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, txtLote.Text, FilterType.String)
        e.Filter.Add("Tipo", FilterOperator.Equal, advIDTipo.Text, FilterType.String)
        e.Filter.Add("Familia", FilterOperator.Equal, advIDFamilia.Text, FilterType.String)
        e.Filter.Add("Subfamilia", FilterOperator.Equal, advIDSubfamilia.Text, FilterType.String)
        e.Filter.Add("Deposito", FilterOperator.Equal, advDeposito.Text, FilterType.String)
        ' Deposit type is compared as a number because the combo holds enum values.
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, cbxTipoDep.Value, FilterType.Numeric)
        e.Filter.Add("IDCentro", FilterOperator.Equal, AdvCentro.Text, FilterType.String)
        e.Filter.Add("IDIncidencia", FilterOperator.Equal, AdvIncidencia.Text, FilterType.String)
        If CmbImputaCoste.Value <> enumBoolean.Todos Then e.Filter.Add("ImputarCoste", FilterOperator.Equal, CmbImputaCoste.Value)

    End Sub
    Private Sub BdgCIVinoCentro_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        ' Returns the dates and cost flag to their load state, so the next query has no date or
        ' cost condition.
        clbFechadesde.TextBox.Clear()
        clbFechaHasta.TextBox.Clear()
        CmbImputaCoste.Value = enumBoolean.Todos

    End Sub
#End Region

End Class
