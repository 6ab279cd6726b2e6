' Shows a queryable grid of historical wine cost by stay in a warehouse (nave), and offers row
' actions that launch cost runs or open related forms. On load, the form fills its enum lists,
' registers the grid actions and sets its records state to Copying. The QueryExecuting handler
' turns every filter control into query criteria. Each action reads key columns of the current
' grid row and does nothing when the key it needs is empty. Option Compare Text makes the string
' comparisons written in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra

Public Class BdgCICosteEstanciaHist
    Private Sub BdgCICosteEstanciaHist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadEnums()
        LoadGridActions()
        Me.RecordsState = Expertis.Engine.UI.RecordsState.Copying

    End Sub
#Region " Métodos "
    Private Sub LoadEnums()
        ' The same TipoDeposito enum feeds both the filter combo and the grid column's value list,
        ' so the filter offers the same choices the grid displays.
        Me.CmbTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))
        EnumData.PopulateValueList(GetType(TipoDeposito), Me.Grid.Columns("TipoDeposito"))

        ' cbxActivo is bound to enumBoolean because the query handler compares its value against
        ' enumBoolean.BOTH to decide whether to filter on Activo.
        cbxActivo.DataSource = New Expertis.Engine.UI.EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        ' Actions are added in menu order, and the separators split them into three groups: nave
        ' cost actions, forms to open for the row's keys, and cost-detail and traceability views.
        Me.Grid.Actions.Add("Lanzar Coste Vino por estancia en Nave", AddressOf AccionCosteVino, _
                            Expertis.Engine.UI.ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))
        Me.Grid.Actions.Add("Histórico de Coste Vino por estancia en Nave", AddressOf AccionVerHistoricoCosteNave, _
                            Expertis.Engine.UI.ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))

        Me.Grid.AddSeparator()

        Me.Grid.Actions.Add("Abrir Depósito", AddressOf AccionAbrirDeposito)
        Me.Grid.Actions.Add("Abrir Centro", AddressOf AccionAbrirCentro, _
            Expertis.Engine.UI.ExpertisApp.GetIcon("xCentroTrabajo.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, _
            Expertis.Engine.UI.ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Ver Coste del Vino Detallado", AddressOf AccionAbrirDesglose, _
            Expertis.Engine.UI.ExpertisApp.GetIcon("data_replace.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, _
            Expertis.Engine.UI.ExpertisApp.GetIcon("xConsultaMovim.ico", Nothing))
    End Sub
    
    Private Sub AccionCosteVino()
        ' The launch dialog is only offered when the selected row has a nave, and it starts with
        ' that nave.
        If Length(Me.Grid.GetValue("IdNave")) > 0 Then
            Dim frmLanzar As New frmLanzarCosteVino
            frmLanzar.Nave = CType(Me.Grid.GetValue("IDNave"), String)
            ' If the dialog is cancelled, no task runs and the grid is not re-queried.
            If frmLanzar.ShowDialog = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' The nave and date range are taken back from the dialog, which may have changed
                ' them, rather than from the grid row.
                Dim objLanzarParams As New Business.Bodega.BdgNave.StCrearVinosCentro(frmLanzar.Nave, frmLanzar.FechaDesde, frmLanzar.FechaHasta)
                ' BdgNave.CrearVinosCentro runs through ExpertisApp.ExecuteTask with the packed
                ' parameter structure, and the wait cursor is shown while it runs.
                ExpertisApp.ExecuteTask(Of Business.Bodega.BdgNave.StCrearVinosCentro)(AddressOf Business.Bodega.BdgNave.CrearVinosCentro, objLanzarParams)
                Me.Cursor = Cursors.Arrow
                ExpertisApp.GenerateMessage("Operación realizada con éxito.")
                ' The query is re-run so that cost rows created by the task show up in the grid.
                Me.Execute()
            End If
        End If
    End Sub

    Private Sub AccionVerHistoricoCosteNave()
        If Length(Me.Grid.GetValue("IdNave")) > 0 Then
            Dim frmHistNave As New frmNaveHist
            ' The history dialog opens filtered to the selected row's nave only.
            frmHistNave.FilterCriteria = New StringFilterItem("IDNave", FilterOperator.Equal, Me.Grid.GetValue("IDNave"))
            frmHistNave.ShowDialog()

            ' The query is re-run after the modal history dialog closes, even if nothing was
            ' changed in it.
            Me.Execute()
        End If
    End Sub

    Private Sub AccionAbrirDeposito()
        If Length(Me.Grid.GetValue("IDDeposito")) > 0 Then
            Dim strForm As String = "MNTODEPT"
            ' Any open instance of the form is closed first, so the form opens anew with this
            ' row's filter.
            If ExpertisApp.IsFormOpen(strForm) Then ExpertisApp.CloseForm(strForm)
            ExpertisApp.OpenForm(strForm, New FilterItem("IDDeposito", FilterOperator.Equal, Me.Grid.GetValue("IDDeposito")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirCentro()
        If Length(Me.Grid.GetValue("IDCentro")) > 0 Then
            Dim strForm As String = "MC"
            If ExpertisApp.IsFormOpen(strForm) Then ExpertisApp.CloseForm(strForm)
            ExpertisApp.OpenForm(strForm, New FilterItem("IDCentro", FilterOperator.Equal, Me.Grid.GetValue("IDCentro")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirArticulo()
        If Length(Me.Grid.GetValue("IDArticuloVino")) > 0 Then
            Dim strForm As String = "MARTICULO"
            If ExpertisApp.IsFormOpen(strForm) Then ExpertisApp.CloseForm(strForm)
            ' The grid's IDArticuloVino column is matched against the article form's IDArticulo
            ' field.
            ExpertisApp.OpenForm(strForm, New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticuloVino")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirDesglose()
        ' Nz turns a null IDVino into an empty string, giving length 0, so no form opens. A
        ' GuidFilterItem is used because IDVino holds a Guid.
        If Length(Nz(Me.Grid.GetValue("IDVino"), String.Empty).ToString) > 0 Then
            If ExpertisApp.IsFormOpen("BDGCOSTE") Then ExpertisApp.CloseForm("BDGCOSTE")
            ExpertisApp.OpenForm("BDGCOSTE", New GuidFilterItem("IDVino", FilterOperator.Equal, Me.Grid.GetValue("IDVino")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirTrazabilidad()
        ' The traceability query always receives the row's article, its lot and Producto = True.
        ' Wine ids are added only under the condition below.
        Dim hstParams As New Hashtable
        hstParams.Add("IDArticulo", Me.Grid.GetValue("IDArticuloVino"))
        hstParams.Add("Lote", Me.Grid.GetValue("Lote"))
        hstParams.Add("Producto", True)
        ' IDVinos is passed as a one-element Guid array, and only when IDVino is neither Nothing,
        ' DBNull nor Guid.Empty. For example, a row with IDVino = Guid.Empty is traced by article
        ' and lot alone.
        If Not Me.Grid.GetValue("IDVino") Is Nothing AndAlso Not IsDBNull(Me.Grid.GetValue("IDVino")) AndAlso _
            Not Me.Grid.GetValue("IDVino").Equals(Guid.Empty) Then _
            hstParams.Add("IDVinos", New Guid() {Me.Grid.GetValue("IDVino")})

        General.AbrirConsultaTrazabilidad(hstParams)
    End Sub

    Private Sub BdgCIDepositos_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Depot, cost start date and year-month are each filtered as inclusive from/to ranges.
        ' Dates use FilterType.Date, and the other fields use Literal values taken from the
        ' controls.
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.CmbDepositoDesde.Value, FilterType.Literal)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.CmbDepositoHasta.Value, FilterType.Literal)
        ' This is the only equality filter here that is added without an explicit FilterType.
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.CmbTipoDeposito.Value)
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.CmbNave.Value, FilterType.Literal)
        e.Filter.Add("FechaInicioCosteNave", FilterOperator.GreaterThanOrEqual, Me.ClbFechaCosteDesde.Text, FilterType.Date)
        e.Filter.Add("FechaInicioCosteNave", FilterOperator.LessThanOrEqual, Me.ClbFechaCosteHasta.Text, FilterType.Date)
        e.Filter.Add("AnioMesFechaInicio", FilterOperator.GreaterThanOrEqual, Me.txtMesInicioDesde.Text, FilterType.Literal)
        e.Filter.Add("AnioMesFechaInicio", FilterOperator.LessThanOrEqual, Me.txtMesInicioHasta.Text, FilterType.Literal)
        e.Filter.Add("IDCentro", FilterOperator.Equal, Me.AdvIDCentro.Text, FilterType.Literal)
        e.Filter.Add("IDArticuloVino", FilterOperator.Equal, Me.AdvArticuloVino.Text, FilterType.Literal)
        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.Literal)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.Literal)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.AdvSubFamilia.Text, FilterType.Literal)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.TxtLote.Text, FilterType.Literal)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text, FilterType.Literal)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.Literal)
        ' A null cbxActivo is treated as BOTH through Nz, so the Activo condition is added only
        ' when a specific true or false value is chosen.
        If Nz(cbxActivo.Value, enumBoolean.BOTH) <> enumBoolean.BOTH Then _
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Autosearch)

        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.Literal)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.Literal)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.Literal)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.Literal)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.Literal)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.Literal)
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' The family search list is narrowed to the type already entered, if any.
        If Length(Me.AdvTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text)
    End Sub
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
        ' Type and family narrow the subfamily search independently, so either one can apply
        ' without the other.
        If Length(Me.AdvTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text)
        If Length(Me.AdvFamilia.Text) > 0 Then e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text)
    End Sub
#End Region

End Class
