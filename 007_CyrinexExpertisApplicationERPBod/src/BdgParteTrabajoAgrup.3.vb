' Code-behind for the grouped work report maintenance form: ribbon actions, record lifecycle
' handlers and the save/delete override. Ribbon actions generate work reports and analyses from
' marked lines, duplicate the report, open related forms and change analysis states.
' BusinessCalled fills the materials, labour, centres and miscellaneous grids from business
' results. UpdateData collects the pending changes of every grid, plus lot and analysis values,
' into one object for GuardarParteAgrupado, then detaches and requeries. mblnLotesDeleted is reset
' on add, update and navigation and checked on cancel; Option Compare Text makes string
' comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel

Partial Public Class BdgParteTrabajoAgrup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Acciones Ribbon "

    ''' <summary>
    ''' Runs in a fixed order: validate articles, copy the marked lines, generate the work reports,
    ''' requery, create analyses for farms and observatories, requery again.
    ''' </summary>
    Private Sub AccionGenerarTrabajoAnalitica()
        If Not ValidarArticulos() Then Exit Sub
        Dim dtLineas As DataTable = Nothing
        If Not Me.GridLineas.DataSource Is Nothing Then
            ' Clone copies only the schema, so dtLineas ends up holding just the rows whose Marca
            ' column is true, imported with their values and row state.
            Dim strFiltro As String = New BooleanFilterItem("Marca", True).Compose(New AdoFilterComposer)
            dtLineas = Me.GridLineas.DataSource.clone
            For Each dr As DataRow In Me.GridLineas.DataSource.Select(strFiltro)
                dtLineas.ImportRow(dr)
            Next
        End If

        ' If the grid has no source or no line is marked, nothing is generated and a warning is
        ' shown.
        If Not dtLineas Is Nothing AndAlso dtLineas.Rows.Count > 0 Then
            ' Both the date and the subtype must be filled; otherwise the warning at the Else
            ' names the two fields by their label texts.
            If Length(Me.cbxFecha.Value) > 0 AndAlso Length(Me.advIDSubTipoTrabajo.Text) > 0 Then
                Me.Cursor = Cursors.WaitCursor
                Dim dtDatos As New ObraParteAgrupado.dataDatosParteAgrupado(CType(CurrentRow("IDParteAgrupado"), Guid), dtLineas, CType(Me.cbxFecha.Value, Date), Me.AdvIDAnalisis.Value & String.Empty)

                ' The four resource grids go to the task as whole tables, not only their changes.
                dtDatos.dtMateriales = CType(GridMateriales.DataSource, DataTable)
                dtDatos.dtMod = CType(GridMOD.DataSource, DataTable)
                dtDatos.dtCentros = CType(GridCentros.DataSource, DataTable)
                dtDatos.dtVarios = CType(GridVarios.DataSource, DataTable)

                ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataDatosParteAgrupado)(AddressOf ObraParteAgrupado.GenerarPartesTrabajos, dtDatos)
                ' The requery runs before the analysis loops, so their filters read the grids as
                ' reloaded after the reports were generated.
                Me.Requery.InvokeOnClick()

                If Not Me.GridLineas.DataSource Is Nothing AndAlso Me.GridLineas.RecordCount > 0 Then
                    ' One analysis task per marked farm line that has no analysis header yet;
                    ' lines that already have one are skipped, so running the action twice does
                    ' not duplicate analyses.
                    For Each dr As DataRow In Me.GridLineas.DataSource.Select("Marca = 1 AND IDAnalisisCabecera IS NULL")
                        Dim ndData As New ObraParteAgrupado.DataGenerarAnaliticaFinca(CType(dr("IDParteAgrupadoLinea"), Guid), Me.AdvIDAnalisis.Value & String.Empty, CType(cbxFecha.Value, Date), CType(dr("IDFinca"), Guid))
                        ExpertisApp.ExecuteTask(Of ObraParteAgrupado.DataGenerarAnaliticaFinca)(AddressOf ObraParteAgrupado.GenerarAnaliticaFinca, ndData)
                    Next
                End If

                If Not Me.GrdObservatorios.DataSource Is Nothing AndAlso Me.GrdObservatorios.RecordCount > 0 Then
                    ' Same rule for observatory lines, keyed by the observatory code instead of a
                    ' farm.
                    For Each dr As DataRow In Me.GrdObservatorios.DataSource.Select("Marca = 1 AND IDAnalisisCabecera IS NULL")
                        Dim ndData As New ObraParteAgrupado.DataGenerarAnaliticaObservatorio(CType(dr("IDParteAgrupadoObservatorio"), Guid), Me.AdvIDAnalisis.Value & String.Empty, CType(cbxFecha.Value, Date), CType(dr("IDObservatorio"), String))
                        ExpertisApp.ExecuteTask(Of ObraParteAgrupado.DataGenerarAnaliticaObservatorio)(AddressOf ObraParteAgrupado.GenerarAnaliticaObservatorio, ndData)
                    Next
                End If

                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Proceso Finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Second requery so the new analysis headers appear in the grids.
                Me.Requery.InvokeOnClick()
            Else
                ExpertisApp.GenerateMessage("El {0} y el {1} son datos obligatorios para poder generar generar Trabajos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Me.lblFecha.Text, Me.lblSubTipo.Text)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionDuplicarParte()
        ' Any answer other than Yes cancels before anything is copied.
        If ExpertisApp.GenerateMessage("Se va a duplicar el parte actual. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim result As ObraParteAgrupado.CopiarParteAgrupadoResult = ExpertisApp.ExecuteTask(Of Guid, ObraParteAgrupado.CopiarParteAgrupadoResult)(AddressOf ObraParteAgrupado.CopiarParteAgrupado, CType(Me.CurrentRow("IDParteAgrupado"), Guid))
        ' Nz turns a null destination ID into Guid.Empty, so a missing result and an empty ID are
        ' both treated as a failed copy.
        If result Is Nothing OrElse CType(Nz(result.IDParteAgrupadoDestino, Guid.Empty), Guid) = Guid.Empty Then
            ExpertisApp.GenerateMessage("No se ha podido duplicar el parte. Ha sucedido un error inesperado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The new report number is passed as the message argument; only Yes moves the form to the
        ' copy.
        If ExpertisApp.GenerateMessage("Se ha realizado la copia en el parte |. ¿Desea abrir su mantenimiento?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, result.NParteAgrupadoDestino) = Windows.Forms.DialogResult.Yes Then
            Me.GotoRecord(DataProviderActions.Navigate, New GuidFilterItem("IDParteAgrupado", result.IDParteAgrupadoDestino), Nothing)
        End If
    End Sub

    Private Sub AccionAbrirObrasFincasCampaña()
        ' The Obra-Finca form is filtered by IDObra, using the line's campaign work ID; nothing
        ' opens when that value is empty.
        If Length(Me.GridLineas.Value("IDObraCampaña")) > 0 Then
            ExpertisApp.OpenForm(ObraParteAgrupado.Columnas.TablaObraFinca, New NumberFilterItem(ObraParteAgrupado.Columnas.IDObra, Me.GridLineas.Value("IDObraCampaña")))
        End If
    End Sub

    Private Sub AccionAbrirObrasFincas()
        ' Same form and filter as the campaign action, but with the line's own work ID.
        If Length(Me.GridLineas.Value(ObraParteAgrupado.Columnas.IDObra)) > 0 Then
            ExpertisApp.OpenForm(ObraParteAgrupado.Columnas.TablaObraFinca, New NumberFilterItem(ObraParteAgrupado.Columnas.IDObra, Me.GridLineas.Value(ObraParteAgrupado.Columnas.IDObra)))
        End If
    End Sub

    Private Sub AccionAbrirFinca()
        ExpertisApp.OpenForm("MntoFinca", New GuidFilterItem(ObraParteAgrupado.Columnas.IDFinca, Me.GridLineas.Value(ObraParteAgrupado.Columnas.IDFinca)))
    End Sub

    Private Sub AccionAbrirArt()
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Me.GridMateriales.GetValue("IDArticulo")))
    End Sub

    Private Sub AccionCambiarEstadoAnFinca()
        ' The state can only change when the selected farm line is linked to an analysis header;
        ' on OK the label shows the description of the state chosen in the dialog.
        If Length(Me.GridLineas.GetValue("IDAnalisisCabecera")) > 0 Then
            Dim cForm As New frmCambioEstadoAnalisis
            cForm.IDAnalisisCab = Me.GridLineas.GetValue("IDAnalisisCabecera")
            If cForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.ULblEstadoAnalisis.Text = GetEstadoAnalisis(cForm.IDEstadoAnalisis)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay análisis relacionado con la Finca: |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Me.GridLineas.GetValue("CFinca"))
        End If
    End Sub

    Private Sub AccionCambiarEstadoAnObv()
        ' Observatory counterpart of the farm action; both write to the same state label.
        If Length(Me.GrdObservatorios.GetValue("IDAnalisisCabecera")) > 0 Then
            Dim cForm As New frmCambioEstadoAnalisis
            cForm.IDAnalisisCab = Me.GrdObservatorios.GetValue("IDAnalisisCabecera")
            If cForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.ULblEstadoAnalisis.Text = GetEstadoAnalisis(cForm.IDEstadoAnalisis)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay análisis relacionado con el observatorio: |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Me.GrdObservatorios.GetValue("IDObservatorio"))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Each key in the result is optional; a grid whose key is absent keeps its current data
    ''' source.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles Me.BusinessCalled
        If e.Data Is Nothing Then Exit Sub
        If e.Data.ContainsKey("Materiales") Then
            Me.GridMateriales.DataSource = e.Data("Materiales")
        End If
        If e.Data.ContainsKey("Mod") Then
            Me.GridMOD.DataSource = e.Data("Mod")
        End If
        If e.Data.ContainsKey("Centros") Then
            Me.GridCentros.DataSource = e.Data("Centros")
        End If
        If e.Data.ContainsKey("Varios") Then
            Me.GridVarios.DataSource = e.Data("Varios")
        End If
    End Sub

    Private Sub BdgParteTrabajoAgrup_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The zone typed on the form is passed to the business call only when it is not empty.
        If Length(Me.advZona.Text) > 0 Then
            e.Data.Context.Add("IDZonaFinca", Me.advZona.Text)
        End If
        Me.CheckChanges(e)
    End Sub

    ''' <summary>
    ''' Lots are re-validated only when some were deleted; an invalid set cancels the cancel and
    ''' keeps the edit open.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        If Me.mblnLotesDeleted Then
            If Not Me.ValidarDatosLotes Then
                ExpertisApp.GenerateMessage("Lotes no válidos.")
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub BdgParteTrabajoAgrup_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordAdded
    End Sub

    ''' <summary>
    ''' A new record starts with empty grids and cleared farm fields, so lines from the previous
    ''' record are not carried into it.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        Me.advIDFactura.Enabled = True
        Me.advIDSubTipoTrabajo.Enabled = True
        Me.GridLineas.DataSource = Nothing
        Me.GridMateriales.DataSource = Nothing
        Me.GridMOD.DataSource = Nothing
        Me.GridCentros.DataSource = Nothing
        Me.GridVarios.DataSource = Nothing
        Me.advIDFinca.Value = DBNull.Value
        Me.advIDFincaHija.Value = DBNull.Value

        ' Also clears the zone and resets the deleted-lots flag.
        InicializarCampos()

    End Sub

    Private Sub InicializarCampos()
        Me.advIDFinca.Value = DBNull.Value
        Me.advZona.Value = DBNull.Value
        Me.advIDFincaHija.Value = DBNull.Value

        Me.mblnLotesDeleted = False
    End Sub

    ''' <summary>
    ''' After a save, the farm, zone and lot-deletion state from the edit are cleared.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordUpdated
        InicializarCampos()
    End Sub

    Private Sub BdgParteTrabajoAgrup_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        ' With no current record there is nothing to describe or reset.
        If Me.RecordsState = RecordsState.NoCurrentRecord Then Exit Sub
        Me.mblnLotesDeleted = False

        Me.ulDescSubtipotrabajo.Text = String.Empty
        ' The subtype description is looked up by work type, task type and subtype; when no row
        ' matches, the label stays empty.
        If Length(Me.advIDSubTipoTrabajo.Text) > 0 Then
            Dim dt As DataTable
            Dim bObraTrabajo As New Cyrinex.Expertis.Business.Obra.ObraSubtipoTrabajo
            dt = bObraTrabajo.SelOnPrimaryKey(Me.txtIDTipoObra.Text, Me.txtIDTipoTrabajo.Text, Me.advIDSubTipoTrabajo.Text)
            If dt.Rows.Count > 0 Then
                Me.ulDescSubtipotrabajo.Text = dt.Rows(0)("DescSubtipoTrabajo") & String.Empty
            End If
        End If

        ' Input fields used to add lines are reset on every navigation so they don't leak between
        ' records.
        Me.advIDFinca.Value = DBNull.Value
        Me.advZona.Value = DBNull.Value
        Me.advIDFincaHija.Value = DBNull.Value

        Me.advIDFinca.Value = DBNull.Value
        Me.advIDFincaHija.Value = DBNull.Value
        Me.advIDGrupo.Text = String.Empty
        Me.advIDHora.Text = String.Empty
        Me.ntxCantidad.Value = 0
        Me.cbxFactor.Value = DBNull.Value

        ' Runs after the fields are reset: manual distribution check, farm analysis load, then
        ' field locking.
        CheckRepartoManual()
        Call LoadAnalisisFinca()
        Me.BloquearDatos()
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        ' A deleted current row is removed through BorrarParteAgrupado using the ID still shown in
        ' the text box.
        If Me.CurrentRow.RowState = DataRowState.Deleted Then
            ExpertisApp.ExecuteTask(Of String)(AddressOf ObraParteAgrupado.BorrarParteAgrupado, Me.txtIDParteAgrupado.Text)

            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Detached
            ' Navigates by the deleted report's ID; when the ID box ends up empty, all grids and
            ' farm fields are cleared by hand.
            GotoRecord(DataProviderActions.First, New GuidFilterItem("IDParteAgrupado", FilterOperator.Equal, Me.txtIDParteAgrupado.Text), Nothing)
            If Length(Me.txtIDParteAgrupado.Text) = 0 Then
                Me.GridLineas.DataSource = Nothing
                Me.GridMateriales.DataSource = Nothing
                Me.GridMOD.DataSource = Nothing
                Me.GridCentros.DataSource = Nothing
                Me.GridVarios.DataSource = Nothing
                advIDFinca.Value = DBNull.Value
                advIDFincaHija.Value = DBNull.Value
            End If
        Else

            ' Invalid lots block the whole save, and the record stays as edited.
            If Not ValidarDatosLotes() Then
                ExpertisApp.GenerateMessage("Lotes no válidos.")
                Exit Sub
            End If

            Dim dtData As New ObraParteAgrupado.dataParteAgrupado(CurrentData)
            ' Farm, child farm and zone are set only when filled, so empty fields don't overwrite
            ' the values in CurrentData.
            If Length(advIDFinca.Value) > 0 Then dtData.IDFinca = advIDFinca.Value
            If Length(Me.advIDFincaHija.Value) > 0 Then dtData.IDFincaHija = Me.advIDFincaHija.Value
            If Length(Me.advZona.Value) > 0 Then dtData.IDZonaFinca = Me.advZona.Value
            ' GetChanges returns only added, modified or deleted rows, and Nothing when a grid has
            ' no changes, so unchanged grids send no lines.
            If Not GridLineas.DataSource Is Nothing Then dtData.LineasParteAgrupado = CType(GridLineas.DataSource, DataTable).GetChanges()
            If Not GrdObservatorios.DataSource Is Nothing Then dtData.LineasParteAgrupadoObservatorio = CType(GrdObservatorios.DataSource, DataTable).GetChanges()
            If Not GridMateriales.DataSource Is Nothing Then dtData.LineasParteAgrupadoMAT = CType(GridMateriales.DataSource, DataTable).GetChanges()
            If Not GridMOD.DataSource Is Nothing Then dtData.LineasParteAgrupadoMOD = CType(GridMOD.DataSource, DataTable).GetChanges()
            If Not GridCentros.DataSource Is Nothing Then dtData.LineasParteAgrupadoCEN = CType(GridCentros.DataSource, DataTable).GetChanges()
            If Not GridVarios.DataSource Is Nothing Then dtData.LineasParteAgrupadoVAR = CType(GridVarios.DataSource, DataTable).GetChanges()
            ' Lot data and updated analysis values are attached only when those helper objects
            ' exist and hold data.
            If Me.mLotesMaterialNeededData IsNot Nothing AndAlso Me.mLotesMaterialNeededData.Data IsNot Nothing Then dtData.LineasParteAgrupadoMATLote = Me.mLotesMaterialNeededData.Data
            If Me.mndAnalisisLineaValor IsNot Nothing AndAlso Me.mndAnalisisLineaValor.UpdatedData IsNot Nothing Then _
                dtData.LineasAnalisisValor = mndAnalisisLineaValor.UpdatedData.Data

            ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataParteAgrupado)(AddressOf ObraParteAgrupado.GuardarParteAgrupado, dtData)
            ' The record is detached before the requery so the form reloads what was just saved.
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Detached
            Me.Requery.InvokeOnClick()
        End If

    End Sub

End Class
