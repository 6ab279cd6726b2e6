' Manages the works (trabajos) of the current obra on this maintenance form: it creates, opens and
' deletes works, and re-filters the work grid and each cost grid to follow the selected work. The
' selected work row drTrabajos, the works table dtTrabajos, CurrentRow and the flag
' mblnAplicarMultinivel are shared state that every filter reads. Tab clicks dispatch to
' FiltrarGrid and then to the matching totals routine, and FiltrarGrid always ends in
' ChangeDefaultViewGrid, which sets the default work for new rows. Option Compare Text makes the
' tab-key Select Case comparisons and the date-string test case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General.ModuloValues
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class BdgObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Métodos Privados "

#Region "Métodos sobre el Grid de trabajos"

    ''' <summary>
    ''' Creates a work from a chosen date. When IDTrabajo is positive the new work becomes a child
    ''' of that work, and drTrabajos is read as the parent row. When IDTrabajo is zero or less, no
    ''' parent is set and no code is generated here. If the date dialog is cancelled, nothing is
    ''' created and nothing is refreshed.
    ''' </summary>
    Private Sub NuevoTrabajoBodega(ByVal IDTrabajo As Integer, _
                            ByVal IDTipoTrabajo As String, _
                            ByVal IDSubTipoTrabajo As String, ByVal IDSubSubTipoTrabajo As String, ByVal DescTrabajo As String)
        Dim bdc As BusinessData
        Dim hDataView As DataView
        Dim frmF As frmFechaBodega
        Dim oPrms As Cyrinex.Expertis.Business.Obra.ObraTrabajo.dataNuevoTrabajoObraFinca


        bdc = New BusinessData

        bdc("FechaIniCab") = CurrentRow("FechaInicio")
        bdc("FechaFinCab") = CurrentRow("FechaFin")

        ' The grid is bound lazily; FiltrarGridTrabajos only binds it when the form has a current
        ' record.
        If IsNothing(GridTrabajos.DataSource) Then FiltrarGridTrabajos()
        ' The source can be a DataView or a bare DataTable; both are reduced to a view so that the
        ' underlying table can be reached.
        If TypeOf GridTrabajos.DataSource Is DataView Then
            hDataView = CType(GridTrabajos.DataSource, DataView)
        Else
            hDataView = CType(GridTrabajos.DataSource, DataTable).DefaultView
        End If
        ' Copies the whole underlying table, not only the rows the current RowFilter shows.
        bdc("dtTrabajos") = hDataView.Table.Copy

        ' These keys describe the parent. GeneraCodTrabajo(True) supplies the child's code, which
        ' is later passed in oPrms.
        If IDTrabajo > 0 Then
            bdc("PorNivel") = True
            bdc("CodTrabajo") = GeneraCodTrabajo(True)
            bdc("Filtrar") = True
            bdc("IDTrabajoPadre") = IDTrabajo
            bdc("CodTrabajoPadre") = drTrabajos("CodTrabajo")
        End If


        frmF = New frmFechaBodega
        ' FechaTrabajo keeps its value between calls, so the last confirmed date is offered again.
        ' The test skips the value an unassigned Date prints as.
        If Length(FechaTrabajo.ToShortDateString) > 0 AndAlso FechaTrabajo.ToShortDateString <> "01/01/0001" Then
            frmF.Fecha = FechaTrabajo
        End If

        If frmF.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' Stored so that the next new work defaults to the same date.
            FechaTrabajo = frmF.Fecha

            ' The date travels as a string formatted by CStr under the current culture;
            ' mstrIDUDMedida and blnNoAcumular are form-level values.
            oPrms = New Cyrinex.Expertis.Business.Obra.ObraTrabajo.dataNuevoTrabajoObraFinca(CurrentRow("IDObra"), CurrentRow("IDTipoObra"), _
                                                                                                mstrIDUDMedida, _
                                                                                                String.Empty, IDTipoTrabajo, _
                                                                                                IDSubTipoTrabajo, _
                                                                                                IDSubSubTipoTrabajo, _
                                                                                                IDTrabajo, blnNoAcumular, False, CStr(bdc("CodTrabajo")), CStr(FechaTrabajo), DescTrabajo)

            ' The task returns the new work's ID, kept in Trabajo so the tree node can be found
            ' after the requery.
            Trabajo = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.ObraTrabajo.dataNuevoTrabajoObraFinca, Integer) _
                                (AddressOf Cyrinex.Expertis.Business.Obra.ObraTrabajo.NuevoTrabajoObraFinca, oPrms)

            ' The requery rebuilds the tree. Only the direct children of the root node are then
            ' searched, so a work created under a deeper parent is not selected by this loop.
            Requery.InvokeOnClick()
            TvwTrabajos.Nodes(0).Expand()
            Dim nodo As TreeNode
            For Each nodo In TvwTrabajos.Nodes(0).Nodes
                ' Each node's Tag is expected to be a TagTrabajo; any other Tag makes the cast
                ' throw.
                If CType(nodo.Tag, TagTrabajo).IDTrabajo = Trabajo Then
                    TvwTrabajos.SelectedNode = nodo
                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Does nothing without a selected work. An empty BusinessData is passed to the detail form,
    ''' and afterwards blnRefreshArbol makes RefreshObra(-1) rebuild the tree as well.
    ''' </summary>
    Private Sub mnuDetalleTrabajo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDetalleTrabajo.Click
        If Not IsNothing(drTrabajos) Then
            Dim ld As New BusinessData
            Dim frm As New FrmDetalleTrabajos()

            frm.AbrirDetalleTrabajos(CInt(drTrabajos("IDTrabajo")), _
                                    CStr(drTrabajos("CodTrabajo")), _
                                    ld)
            blnRefreshArbol = True
            RefreshObra(-1)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the work in drTrabajos after a Yes answer, then refreshes the obra and its tree the
    ''' same way the detail handler does.
    ''' </summary>
    Private Sub MnuDeleteTrabajo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuDeleteTrabajo.Click
        If ExpertisApp.GenerateMessage("Se va a borrar el trabajo seleccionado. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Cursor = Cursors.WaitCursor
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf Cyrinex.Expertis.Business.Obra.ObraTrabajo.BorrarTrabajo, drTrabajos("IDTrabajo"))
            Cursor = Cursors.Default
            blnRefreshArbol = True
            RefreshObra(-1)
        End If

    End Sub

    ''' <summary>
    ''' Not attached by a Handles clause here. It re-runs the dispatch for whichever works tab is
    ''' selected.
    ''' </summary>
    Private Sub FichaChecked(ByVal sender As Object, ByVal e As System.EventArgs)
        TabTrabajos_Click(TabTrabajos, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Previstos and Control delegate to their sub-tab handlers. Hitos and Tareas use the overload
    ''' that re-filters the table the grid already shows, while Oficios re-filters ndOficios.Data.
    ''' </summary>
    Private Sub TabTrabajos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTrabajos.Click

        Select Case TabTrabajos.SelectedTab.Key
            Case "Previstos"
                TabPrevistos_Click(TabPrevistos, New System.EventArgs)
            Case "Control"
                TabControl_Click(TabControl, New System.EventArgs)
            Case "Hitos"
                FiltrarGrid(rbtHitosTrabajo.Checked, Me.GridVencimientos)
                TotalesHitos(GridVencimientos, New System.EventArgs)
            Case "Tareas"
                FiltrarGrid(rbtTareasTrabajo.Checked, Me.GridTareas)
            Case "Oficios"
                FiltrarGrid(rbtOperariosTrabajo.Checked, Me.GridOperariosTrabajo, ndOficios.Data)
        End Select
    End Sub

    ''' <summary>
    ''' The totals frame is hidden on Mediciones. That key has no Case, so selecting it re-filters
    ''' nothing.
    ''' </summary>
    Private Sub TabPrevistos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPrevistos.Click
        FraTotalesPrev.Visible = TabPrevistos.SelectedTab.Key <> "Mediciones"

        Select Case TabPrevistos.SelectedTab.Key
            Case "MaterialesPrev"
                ' Each planned grid is filtered from its own nd*.Data table, by level or
                ' multilevel, and its totals are recalculated on the filtered rows.
                FiltrarGrid(rbtPorNivelPrev.Checked, GridMaterialPrev, ndMateriales.Data, rbtPorMultinivelPrev.Checked)
                TotalesMaterialPrevisto(GridMaterialPrev, New System.EventArgs)
            Case "ModPrev"
                FiltrarGrid(rbtPorNivelPrev.Checked, GridMODPrev, ndMOD.Data, rbtPorMultinivelPrev.Checked)
                TotalesModPrevisto(GridMODPrev, New System.EventArgs)
            Case "CentrosPrev"
                FiltrarGrid(rbtPorNivelPrev.Checked, GridCentrosPrev, ndCentros.Data, rbtPorMultinivelPrev.Checked)
                TotalesCentrosPrevisto(GridCentrosPrev, New System.EventArgs)
            Case "GastosPrev"
                FiltrarGrid(rbtPorNivelPrev.Checked, GridGastosPrev, ndGastos.Data, rbtPorMultinivelPrev.Checked)
                TotalesGastosPrevisto(GridGastosPrev, New System.EventArgs)
            Case "VariosPrev"
                FiltrarGrid(rbtPorNivelPrev.Checked, GridVariosPrev, ndVarios.Data, rbtPorMultinivelPrev.Checked)
                TotalesVariosPrevisto(GridVariosPrev, New System.EventArgs)
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the planned tabs, the control grids are re-filtered from the table already bound to
    ''' them.
    ''' </summary>
    Private Sub TabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.Click
        FraTotalesReal.Visible = TabControl.SelectedTab.Key <> "MedicionesCertificacion"

        Select Case TabControl.SelectedTab.Key
            Case "MaterialesControl"
                ' The Boolean in third position binds to the overload without a table argument.
                FiltrarGrid(rbtNivelControl.Checked, GridMaterialControl, rbtMultinivelControl.Checked)
                TotalesMaterialControl(GridMaterialControl, New System.EventArgs)
            Case "ModControl"
                FiltrarGrid(rbtNivelControl.Checked, GridMODControl, rbtMultinivelControl.Checked)
                TotalesMODControl(GridMODControl, New System.EventArgs)
            Case "CentrosControl"
                FiltrarGrid(rbtNivelControl.Checked, Me.GridCentroControl, rbtMultinivelControl.Checked)
                TotalesCentrosControl(GridCentroControl, New System.EventArgs)
            Case "GastosControl"
                FiltrarGrid(rbtNivelControl.Checked, Me.GridGastosControl, rbtMultinivelControl.Checked)
                TotalesGastosControl(GridGastosControl, New System.EventArgs)
            Case "VariosControl"
                FiltrarGrid(rbtNivelControl.Checked, Me.GridVariosControl, rbtMultinivelControl.Checked)
                TotalesVariosControl(GridVariosControl, New System.EventArgs)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the IDTrabajo and CodTrabajo defaults for rows added to GridAux. The selected work is
    ''' used only when filtering per work and it is a cost line; a null TipoLinea counts as 0. In
    ''' every other case the defaults are cleared.
    ''' </summary>
    Private Sub ChangeDefaultViewGrid(ByVal blnPorTrabajo As Boolean, ByVal GridAux As Cyrinex.Expertis.Engine.UI.Grid)
        Dim blnFilter As Boolean

        ' AndAlso keeps drTrabajos from being read when it is Nothing.
        If blnPorTrabajo AndAlso Not IsNothing(drTrabajos) AndAlso Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.LineaCosto Then
            blnFilter = True
        Else
            blnFilter = False
        End If

        If blnFilter Then
            If Length(drTrabajos("IDTrabajo")) > 0 Then GridAux.Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
            If Length(drTrabajos("CodTrabajo")) > 0 Then GridAux.Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
        Else
            'Ponemos el defaultvalue para que sea el que hay que seleccionar siempre
            GridAux.Columns("IDTrabajo").DefaultValue = DBNull.Value
            GridAux.Columns("CodTrabajo").DefaultValue = DBNull.Value
        End If

        ' The focus handler is chosen by the selected Control tab, whatever grid was passed in.
        Select Case TabControl.SelectedTab.Key
            Case "MaterialesControl"
                GridMaterialControl_GotFocus(GridMaterialControl, Nothing)
            Case "ModControl"
                GridMODControl_GotFocus(GridMODControl, Nothing)
            Case "CentrosControl"
                GridCentroControl_GotFocus(GridCentroControl, Nothing)
            Case "GastosControl"
                Me.GridGastosControl_GotFocus(GridGastosControl, Nothing)
            Case "VariosControl"
                Me.GridVariosControl_GotFocus(GridVariosControl, Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' Always limits rows to the current obra. With works present it also hides the state in
    ''' cbxEstadoDistintoDE, applies the level mode and sorts by Secuencia then CodTrabajo. With no
    ''' current record the grid keeps its previous source.
    ''' </summary>
    Private Sub FiltrarGridTrabajos()
        Dim strFiltro As String
        Dim fFiltro As Filter

        If RecordsState <> Engine.UI.RecordsState.NoCurrentRecord Then

            Dim hDataView As New DataView(dtTrabajos)
            fFiltro = New Filter
            fFiltro.Add(New NumberFilterItem("IDObra", CurrentRow("IDObra")))

            If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
                If Length(cbxEstadoDistintoDE.Value) > 0 Then
                    fFiltro.Add("Estado", FilterOperator.Different, cbxEstadoDistintoDE.Value)
                End If
                If Not IsNothing(drTrabajos) Then
                    ' By level, the grid shows the direct children of the selected work
                    ' (IDTrabajoPadre = selected ID).
                    If rbtPorNivelTrabajos.Checked AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
                        fFiltro.Add(New NumberFilterItem("IDTrabajoPadre", drTrabajos("IDTrabajo")))
                    ElseIf rbtPorMultinivelTrabajos.Checked Then
                        ' Multilevel uses the comma list in Hijos: "12,15,20" becomes IDTrabajo IN
                        ' (12,15,20), and the selected work itself is left out. An empty Hijos
                        ' shows no rows at all.
                        If mblnAplicarMultinivel Then
                            If Length(drTrabajos("Hijos")) > 0 Then
                                fFiltro.Add(New InListFilterItem("IDTrabajo", Split(drTrabajos("Hijos"), ","), FilterType.Numeric))
                            Else
                                fFiltro.Add(New NoRowsFilterItem)
                            End If
                        Else
                            ' Without the precomputed list, the grid shows the other works that
                            ' share the selected work's non-empty type, subtype and sub-subtype.
                            If Length(drTrabajos("IDTrabajo")) > 0 Then fFiltro.Add(New NumberFilterItem("IDTrabajo", FilterOperator.Different, drTrabajos("IDTrabajo")))
                            If Length(drTrabajos("IDTipoTrabajo")) > 0 Then fFiltro.Add(New StringFilterItem("IDTipoTrabajo", drTrabajos("IDTipoTrabajo")))
                            If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then fFiltro.Add(New StringFilterItem("IDSubTipoTrabajo", drTrabajos("IDSubTipoTrabajo")))
                            If Length(drTrabajos("SubSubTipoTrabajo")) > 0 Then fFiltro.Add(New StringFilterItem("SubSubTipoTrabajo", drTrabajos("SubSubTipoTrabajo")))
                        End If
                    End If
                End If

                strFiltro = fFiltro.Compose(New AdoFilterComposer)
                hDataView.RowFilter = strFiltro
                hDataView.Sort = "Secuencia, CodTrabajo"
                GridTrabajos.DataSource = hDataView
            Else
                hDataView.RowFilter = fFiltro.Compose(New AdoFilterComposer)
                GridTrabajos.DataSource = hDataView
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds GridAux to a filtered view of dtConcepto for the current obra. Per work, it keeps the
    ''' selected work's rows. Multilevel keeps the selected work plus its descendants, or falls back
    ''' to matching types as the works grid does.
    ''' </summary>
    Private Sub FiltrarGrid(ByVal blnPorTrabajo As Boolean, ByVal GridAux As Cyrinex.Expertis.Engine.UI.Grid, ByVal dtConcepto As DataTable, _
                            Optional ByVal blnPorMultiNivelTrabajo As Boolean = False)
        Dim blnSort As Boolean
        Dim strFiltro As String
        Dim blnSinTrabajos As Boolean
        Dim fFiltro As Filter

        If RecordsState <> Engine.UI.RecordsState.NoCurrentRecord Then

            Dim hDataView As New DataView(dtConcepto)
            fFiltro = New Filter
            fFiltro.Add(New NumberFilterItem("IDObra", CurrentRow("IDObra")))

            If Not IsNothing(dtConcepto) AndAlso dtConcepto.Rows.Count > 0 Then
                ' Entra aquí solo para los tabs que tienen un OBRAMATERIAL, 
                ' para los demás se establece el sort en el hijo
                blnSort = False
                ' Select Case True runs the first Case that evaluates to True. Is compares grid
                ' references, so only the three planned grids listed here are sorted by Secuencia.
                Select Case True
                    Case GridAux Is GridMaterialPrev, GridAux Is GridMODPrev, GridAux Is GridCentrosPrev
                        blnSort = True
                End Select

                If Not drTrabajos Is Nothing Then
                    If blnPorTrabajo AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
                        fFiltro.Add(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")))
                    ElseIf blnPorMultiNivelTrabajo Then
                        If mblnAplicarMultinivel Then
                            If Length(drTrabajos("Hijos")) > 0 Then
                                ' Unlike the works grid, the selected work is included: IDTrabajo
                                ' 7 with Hijos "12,15" filters IDTrabajo IN (7,12,15), and an
                                ' empty Hijos keeps just 7.
                                fFiltro.Add(New InListFilterItem("IDTrabajo", Split(drTrabajos("IDTrabajo") & "," & drTrabajos("Hijos"), ","), FilterType.Numeric))
                            Else
                                fFiltro.Add(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")))
                            End If
                        Else
                            If Length(drTrabajos("IDTrabajo")) > 0 Then fFiltro.Add(New NumberFilterItem("IDTrabajo", FilterOperator.Different, drTrabajos("IDTrabajo")))
                            If Length(drTrabajos("IDTipoTrabajo")) > 0 Then fFiltro.Add(New StringFilterItem("IDTipoTrabajo", drTrabajos("IDTipoTrabajo")))
                            If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then fFiltro.Add(New StringFilterItem("IDSubTipoTrabajo", drTrabajos("IDSubTipoTrabajo")))
                            If Length(drTrabajos("SubSubTipoTrabajo")) > 0 Then fFiltro.Add(New StringFilterItem("SubsubTipoTrabajo", drTrabajos("SUbSubTipoTrabajo")))
                        End If
                    End If
                End If

                strFiltro = fFiltro.Compose(New AdoFilterComposer)
                hDataView.RowFilter = strFiltro
                If blnSort Then
                    hDataView.Sort = "Secuencia, CodTrabajo"
                Else
                    hDataView.Sort = "CodTrabajo"
                End If
                GridAux.DataSource = hDataView
            Else
                hDataView.RowFilter = fFiltro.Compose(New AdoFilterComposer)
                GridAux.DataSource = hDataView
                blnSinTrabajos = IsNothing(dtTrabajos) OrElse dtTrabajos.Rows.Count = 0
                If GridAux.EntityName <> GridMODControl.EntityName Then
                    GridAux.AllowAddNew = IIf(blnSinTrabajos, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
                End If
            End If
            ' Runs in both branches, so the new-row defaults always follow the current selection.
            Me.ChangeDefaultViewGrid(blnPorTrabajo, GridAux)

        End If
    End Sub

    ''' <summary>
    ''' Re-filters the table the grid already shows, without reloading it. A DataView source yields
    ''' its Table, so the earlier RowFilter is replaced rather than combined.
    ''' </summary>
    Private Sub FiltrarGrid(ByVal blnPorTrabajo As Boolean, ByVal GridAux As Cyrinex.Expertis.Engine.UI.Grid, Optional ByVal blnPorMultiNivelTrabajo As Boolean = False)
        Dim dtConcepto As DataTable

        If TypeOf GridAux.DataSource Is DataView Then
            dtConcepto = CType(GridAux.DataSource, DataView).Table
        Else
            dtConcepto = CType(GridAux.DataSource, DataTable)
        End If

        FiltrarGrid(blnPorTrabajo, GridAux, dtConcepto, blnPorMultiNivelTrabajo)

    End Sub

#End Region

    ''' <summary>
    ''' Handles all three planned-scope radio buttons. It acts only when the obra has works, and
    ''' blnChecked gates the CheckedAll call and the refiltering; the panel shows only for the level
    ''' and multilevel modes.
    ''' </summary>
    Private Sub PrevistosChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPrevObra.CheckedChanged, rbtPorNivelPrev.CheckedChanged, rbtPorMultinivelPrev.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            Me.pnlVerPrevistos.Visible = rbtPorNivelPrev.Checked Or rbtPorMultinivelPrev.Checked
            If Not IsNothing(Me.CurrentData) AndAlso Not blnChecked Then
                CheckedAll()
                TabPrevistos_Click(TabPrevistos, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    '''   Comprobar el campo tipofacturacion del trabajo
    ''' </summary>
    ''' <param name="intIdTrabajo">ID del trabajo a comprobar</param>
    ''' <param name="intTipoFacturacion">tipo de facturacion a comprobar</param>
    Private Function ValidarTipoFacturacionTrabajo(ByVal intIdTrabajo As Integer, ByVal intTipoFacturacion As BusinessEnum.enumotTipoFacturacion) As Boolean
        ' Returns False by default when there is no works table or no row matches, since the
        ' function then ends without a Return.
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            Dim hDataView As DataView

            hDataView = dtTrabajos.DefaultView
            ' The filter is applied to dtTrabajos.DefaultView itself, for example "IDTrabajo=42",
            ' and it stays on that shared view after the call.
            hDataView.RowFilter = "IDTrabajo=" & intIdTrabajo
            If hDataView.Count > 0 Then
                ' Reads the first row of the same filtered view; a null TipoFacturacion is
                ' compared as 0.
                Return (Nz(dtTrabajos.DefaultView(0).Row("TipoFacturacion"), 0) = intTipoFacturacion)
            End If

        End If
    End Function


#End Region
End Class
