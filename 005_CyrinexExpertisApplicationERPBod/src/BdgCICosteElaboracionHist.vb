' Query form over wine elaboration cost records that opens with the latest vintage preselected,
' fills its enum combos and registers toolbar and grid actions before the first query. Every query
' run rebuilds the filter from the criteria controls in QueryExecuting, and row formatting then
' flags rows whose quantity difference reaches one litre. The grid actions use the current row to
' open related forms, or a history dialog or traceability query. The toolbar action updates the
' cost of the checked rows through a dialog and a business task, then re-runs the query so the
' grid shows the new values.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class BdgCICosteElaboracionHist

#Region "Filtrado de Combos"

    Private Sub BdgCICosteElaboracionHist_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        CmbOcupacion.Value = enumConVino.Todos
        ClbFechaCosteDesde.Text = String.Empty
        ClbFechaCosteHasta.Text = String.Empty
    End Sub

#End Region

    Private Sub BdgCICosteElaboracionHist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The vintage returned by UltimaVendimia becomes the default, and QueryExecuting filters
        ' VendimiaCoste by this combo on every run.
        CmbVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, Nothing)
        LoadEnums()
        LoadToolbarActions()
        LoadGridActions()
        RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.NewRecord
    End Sub

#Region "Listas y Acciones"
    Private Sub LoadEnums()
        CmbTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))
        ' The same enum feeds the criteria combo and the grid column's value list, so the grid
        ' shows names instead of raw values.
        EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDeposito"))

        CmbOcupacion.DataSource = New EnumData("enumConVino")
        CmbOcupacion.Value = enumConVino.Todos

        ' Indiferente from this enum is what QueryExecuting treats as "no Activo filter".
        cbxActivo.DataSource = New EnumData("enumBoolean")

    End Sub

    Private Sub LoadToolbarActions()
        FormActions.Add("Actualizar Coste Elaboración", New ActionProcedure(AddressOf ActualizarCosteElaboracion), ExpertisApp.GetIcon("disk_blue_ok.ico"))
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Histórico de Coste Elaboración", New ActionProcedure(AddressOf AccionHistoricoCosteElaboracion), ExpertisApp.GetIcon("data_replace.ico"))
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Depósito", New ActionProcedure(AddressOf AccionAbrirDeposito))
        Grid.Actions.Add("Abrir Artículo Coste", New ActionProcedure(AddressOf AccionAbrirArticuloCoste), ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Abrir Artículo Vino", New ActionProcedure(AddressOf AccionAbrirArticuloVino), ExpertisApp.GetIcon("xArticulos.ico"))

        Grid.AddSeparator()

        Grid.Actions.Add("Ver Coste del Vino Detallado", New ActionProcedure(AddressOf AccionAbrirDesglose), ExpertisApp.GetIcon("data_replace.ico"))

        Grid.Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf AccionAbrirTrazabilidad), ExpertisApp.GetIcon("xConsultaMovim.ico"))
    End Sub
#End Region

#Region "Acciones"
    Private Sub ActualizarCosteElaboracion()
        ' At least one checked row is required; with none, only a message is shown and no dialog
        ' opens.
        If Grid.CheckedRecordsCount > 0 Then
            Dim Recordset As DataTable = Grid.CheckedRecords
            Dim oForm As New frmActualizarCosteVendimiaAgrup
            If (oForm.ShowDialog() = DialogResult.OK) Then
                ' The task bundles the dialog's cost date and cost per litre with the checked
                ' rows, and ExecuteTask passes it to ActualizarCosteVendimiaVinoAgrup.
                Dim oTask As New BdgVinoMaterial.StActualizarCosteVendVinoAgrup(oForm.ClbFechaCoste.Value, oForm.NtbCosteLitro.Value, Recordset)
                ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StActualizarCosteVendVinoAgrup)(AddressOf BdgVinoMaterial.ActualizarCosteVendimiaVinoAgrup, oTask)
                ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Unchecking and re-running the query happen only after an OK dialog, so a
                ' cancelled dialog leaves selection and grid untouched.
                Grid.UnCheckAllRecords()
                Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub AccionHistoricoCosteElaboracion()
        Dim oForm As New frmCosteVendimiaHist
        ' Unlike the other row actions, this one does not check that IDVino has a value before
        ' opening the history dialog.
        oForm.IDVino = Grid.Value("IDVino")
        oForm.ShowDialog()
    End Sub

    Private Sub AccionAbrirDeposito()
        ' Rows without a tank ID open nothing.
        If Length(Grid.GetValue("IDDeposito")) > 0 Then
            Dim intName As String = "MNTODEPT"
            ' An already open instance is closed so the form is opened again with this row's
            ' filter.
            If ExpertisApp.IsFormOpen(intName) Then
                ExpertisApp.CloseForm(intName)
            End If
            ExpertisApp.OpenForm(intName, New FilterItem("IDDeposito", FilterOperator.Equal, Grid.GetValue("IDDeposito")))
        End If
    End Sub

    Private Sub AccionAbrirArticuloCoste()
        If Length(Grid.GetValue("IDArticuloCoste")) > 0 Then
            Dim intName As String = "MARTICULO"
            If ExpertisApp.IsFormOpen(intName) Then
                ExpertisApp.CloseForm(intName)
            End If
            ' The grid's IDArticuloCoste is matched against the article form's IDArticulo field;
            ' the wine-article action uses the same form, so opening one closes the other.
            ExpertisApp.OpenForm(intName, New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticuloCoste")))
        End If
    End Sub
    Private Sub AccionAbrirArticuloVino()
        If Length(Grid.GetValue("IDArticuloVino")) > 0 Then
            Dim intName As String = "MARTICULO"
            If ExpertisApp.IsFormOpen(intName) Then
                ExpertisApp.CloseForm(intName)
            End If
            ExpertisApp.OpenForm(intName, New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticuloVino")))
        End If
    End Sub
    Private Sub AccionAbrirDesglose()
        If Length(Grid.GetValue("IDVino")) > 0 Then
            Dim intName As String = "BDGCOSTE"
            If ExpertisApp.IsFormOpen(intName) Then
                ExpertisApp.CloseForm(intName)
            End If
            ' IDVino is filtered with GuidFilterItem because it is a Guid, while the other open
            ' actions filter on text IDs.
            ExpertisApp.OpenForm(intName, New GuidFilterItem("IDVino", FilterOperator.Equal, Grid.GetValue("IDVino")))
        End If
    End Sub

    Private Sub AccionAbrirTrazabilidad()
        Dim Parametros As New Hashtable
        Parametros.Add("IDArticulo", Grid.GetValue("IDArticuloVino"))
        Parametros.Add("Lote", Grid.GetValue("Lote"))
        Parametros.Add("Producto", True)

        ' IDVinos is added only for a real wine ID; Nothing, DBNull or Guid.Empty leave the
        ' traceability query to go by article and lot alone.
        If Grid.GetValue("IDVino") IsNot Nothing AndAlso Not IsDBNull(Grid.GetValue("IDVino")) AndAlso Not Grid.GetValue("IDVino").Equals(Guid.Empty) Then
            Parametros.Add("IDVinos", New Guid() {Grid.GetValue("IDVino")})
        End If

        General.AbrirConsultaTrazabilidad(Parametros)

    End Sub

#End Region

    Private Sub BdgCIDepositos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' From and to tanks form an inclusive text range, so IDs compare as strings, not numbers.
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, CmbDepositoDesde.Value, FilterType.Text)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, CmbDepositoHasta.Value, FilterType.Text)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, CmbTipoDeposito.Value)
        e.Filter.Add("FechaCoste", FilterOperator.GreaterThanOrEqual, ClbFechaCosteDesde.Text, FilterType.Date)
        e.Filter.Add("FechaCoste", FilterOperator.LessThanOrEqual, ClbFechaCosteHasta.Text, FilterType.Date)
        e.Filter.Add("IDNave", FilterOperator.Equal, CmbNave.Value, FilterType.Text)
        e.Filter.Add("VendimiaCoste", FilterOperator.Equal, CmbVendimia.Value)
        e.Filter.Add("IDArticuloCoste", FilterOperator.Equal, AdvArticuloCoste.Text, FilterType.Text)
        If (CmbOcupacion.Value <> enumConVino.Todos And Length(CmbOcupacion.Value) > 0) Then
            If (CmbOcupacion.Value = enumConVino.ConVino) Then
                e.Filter.Add("Ocupacion", FilterOperator.GreaterThan, 0)
            Else
                e.Filter.Add("Ocupacion", FilterOperator.Equal, 0)
            End If

        End If
        e.Filter.Add("IDArticuloVino", FilterOperator.Equal, AdvArticuloVino.Text, FilterType.Text)
        e.Filter.Add("Lote", FilterOperator.Equal, TxtLote.Text, FilterType.Text)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, AdvEstadoVino.Text, FilterType.Text)
        e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.Text)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.Text)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, AdvSubFamilia.Text, FilterType.Text)
        e.Filter.Add("IDEstado", FilterOperator.Equal, cbxEstado.Value, FilterType.Text)

        ' Nz maps an empty combo to Indiferente, so the Activo filter is added only for an
        ' explicit choice.
        If Nz(cbxActivo.Value, enumBoolean.Indiferente) <> enumBoolean.Indiferente Then
            e.Filter.Add("Activo", FilterOperator.Equal, cbxActivo.Value, FilterType.Boolean)
        End If

        e.Filter.Add("IDAnada", FilterOperator.Equal, advAnada.Text, FilterType.Text)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, advColor.Text, FilterType.Text)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, advMarca.Text, FilterType.Text)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, advCategoria.Text, FilterType.Text)
        e.Filter.Add("IDFormato", FilterOperator.Equal, advFormato.Text, FilterType.Text)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, advEmpresa.Text, FilterType.Text)
    End Sub

#Region "Metodos del Control Buscador de la Familia para que filtre por el concepto del OIV"
    ''' <summary>
    ''' The family lookup lists only families of the type already chosen in AdvTipo.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        End If
    End Sub
#End Region
#Region "Metodos del Control Buscador de la Subfamilia para que filtre por el concepto del OIV"
    ''' <summary>
    ''' The subfamily lookup is narrowed by whichever of type and family are filled in.
    ''' </summary>
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        End If
        If Length(AdvFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text)
        End If
    End Sub
#End Region

#Region "Formato de la Grid"
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Rows with a difference of at least one litre either way are highlighted while the wine
        ' total is non-zero; DifQTotal -1.5 with QTotalVino 1000 is styled, 0.4 is not, and
        ' QTotalVino 0 never is.
        If (e.Row.Cells("DifQTotal").Value <= -1 Or e.Row.Cells("DifQTotal").Value >= 1) And e.Row.Cells("QTotalVino").Value <> 0 Then
            e.Row.RowStyle = Grid.FormatStyles("FormatFaltanLitros")
        End If

    End Sub
#End Region

End Class
