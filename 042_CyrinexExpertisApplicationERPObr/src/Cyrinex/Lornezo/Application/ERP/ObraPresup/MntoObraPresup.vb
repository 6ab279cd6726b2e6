' Drives the work area of a budget maintenance form, where the selected tab of TabTrabajos decides
' what the grids show. Each concept tab (materials, labour, centres, expenses, miscellaneous,
' measurements) rebuilds its grid's DataView from the selected work row drTrabajos and that tab's
' radio buttons, then recalculates its totals. The Trabajos tab switches between grid, card and
' full-tree views, and locks editing while the budget is sent or invoiced. The increment search
' adds concept lines as percentage increments to the materials, labour and centre grids, and
' ValidaADDIncrementos rejects duplicates. Filtering assumes drTrabajos, dtTrabajos and CurrentRow
' already reflect the current budget.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Application.ERP.ObraPresup
Imports System.Data.SqlTypes
Imports Cyrinex.Lornezo
Imports Cyrinex.Lornezo.Business.Obra
Imports Cyrinex.Lornezo.Business.General
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Engine.XR
Imports Cyrinex.Lornezo.Engine.DN
Imports Cyrinex.Lornezo.Engine.DM
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Business.BusinessEnum
Imports Cyrinex.Lornezo.Business.Negocio
Imports Cyrinex.Lornezo.Business.CRM
Imports Cyrinex.Lornezo.Business.Financiero
Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Business.BC3
Imports Cyrinex.Lornezo.Application.ERP.CommonClasses
Imports Cyrinex.Lornezo.Engine.WinControls
Imports Cyrinex.Lornezo.Application.ERP.ObraPresup.CommonClasses
Imports Janus.Windows.UI.Dock
Imports System.ComponentModel
Imports Janus.Windows.UI.CommandBars

Namespace Global.Cyrinex.Expertis.Application.ERP.ObraPresup
Partial Public Class MntoObraPresup
    Inherits Engine.UI.SimpleMnto


#Region "Declarations"

#Region "Miembros"

#End Region

#End Region


#Region "Eventos"
    
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gestiona los diferentes Paneles de las Parte de Trabajo y sus Totales
    ''' </summary>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Protected Overridable Sub TabTrabajos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTrabajos.Click
        ' Dispatches on the key of the selected tab. Tab keys that match no case do nothing.
        Select Case DirectCast(TabTrabajos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key
            Case "Trabajos"
                ' The Trabajos tab uses the first checked view radio button, and falls back to the
                ' full-structure view when neither grid nor card is checked.
                Select Case True
                    Case rbtVerGrid.Checked
                        VerFormatoGrid()
                    Case rbtVerFicha.Checked
                        VerFormatoFicha()
                    Case Else
                        VerFormatoTrabajoCompleto()
                End Select
            Case "Materiales"
                ' Every concept tab follows the same order: refilter the grid against the current
                ' work first, then recompute totals, so the totals are taken from the rows that
                ' have just been filtered.
                FiltrarGrid(rbtPorNivelMat.Checked, GridMateriales, ndMateriales.Data, rbtPorMultinivelMat.Checked)
                TotalesMaterial(GridMateriales, New System.EventArgs)
            Case "Mod"
                FiltrarGrid(rbtPorNivelMod.Checked, GridMOD, ndMOD.Data, rbtPorMultinivelMod.Checked)
                TotalesMod(GridMOD, New System.EventArgs)
            Case "Centros"
                FiltrarGrid(rbtPorNivelCentros.Checked, GridCentros, ndCentros.Data, rbtPorMultinivelCentros.Checked)
                TotalesCentros(GridCentros, New System.EventArgs)
            Case "Gastos"
                FiltrarGrid(rbtPorNivelGastos.Checked, GridGastos, ndGastos.Data, rbtPorMultinivelGastos.Checked)
                TotalesGastos(GridGastos, New System.EventArgs)
            Case "Varios"
                FiltrarGrid(rbtPorNivelVarios.Checked, GridVarios, ndVarios.Data, rbtPorMultinivelVarios.Checked)
                TotalesVarios(GridVarios, New System.EventArgs)
            Case "Mediciones"
                FiltrarGrid(rbtPorNivelMedicion.Checked, GridMediciones, ndMediciones.Data, rbtPorMultinivelMedicion.Checked)
                TotalesMediciones(GridMediciones, New System.EventArgs)
        End Select
    End Sub

#End Region

#Region "Propiedades"


#End Region


#Region "Métodos"

    Protected Overridable Sub VerFormatoGrid()
        BloquearGridTrabajo()

        FiltrarGridTrabajos()


        TotalTrabajos()

    End Sub

    Protected Overridable Sub VerFormatoFicha()

        ' The line-type handler runs before locking, so controls that depend on the line type are
        ' set up first and then locked by BloquearFichaTrabajo.
        cbxTipoLinea_ValueChanged(cbxTipoLinea, New System.EventArgs)

        BloquearFichaTrabajo()


    End Sub

    Protected Overridable Sub VerFormatoTrabajoCompleto()

        Dim blnAnular As Boolean = False

        ' The refresh prompt appears only when the tree already has nodes. An empty tree is always
        ' built without asking.
        If TvwObraCompleta.Nodes.Count > 0 Then
            ' Answering No keeps the existing tree as it is and skips the rebuild.
            If ExpertisApp.GenerateMessage("¿Desea refrescar el árbol de la estructura completa del trabajo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                blnAnular = True
            End If
        End If

        If Not blnAnular Then

            VerDatosTrabajoCompleto()

        End If
    End Sub

    ''' <summary>
    ''' Sets the default values that new rows in GridAux will receive, so rows added under a
    ''' selected work are linked to it.
    ''' </summary>
    Protected Overridable Sub ChangeDefaultViewGrid(ByVal blnPorTrabajo As Boolean, ByVal GridAux As Grid)
        Dim blnPresupCantidad As Boolean
        Dim strTabTrabajo As String = DirectCast(TabTrabajos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key

        Select Case strTabTrabajo

            ' Only the materials, labour and centre grids have a QPresupTrabajo column to default.
            ' For the other tabs that column is never touched.
            Case "Materiales", "Mod", "Centros"
                blnPresupCantidad = True

        End Select

        ' Defaults are copied only when filtering is per work and the current row is a work line,
        ' not a concept line. Otherwise the link columns are reset to DBNull.
        If blnPorTrabajo _
            AndAlso Not IsNothing(drTrabajos) _
            AndAlso Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Trabajo Then

            ' A source field that is empty leaves that column's earlier default in place; it is
            ' not cleared.
            If Length(drTrabajos("IDTrabajoPresup")) > 0 Then
                GridAux.Columns("IDTrabajoPresup").DefaultValue = drTrabajos("IDTrabajoPresup")
            End If

            If Length(drTrabajos("CodTrabajo")) > 0 Then
                GridAux.Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
            End If

            If blnPresupCantidad AndAlso Length(drTrabajos("QPresup")) > 0 Then
                GridAux.Columns("QPresupTrabajo").DefaultValue = drTrabajos("QPresup")
            End If

        Else

            GridAux.Columns("IDTrabajoPresup").DefaultValue = DBNull.Value

            GridAux.Columns("CodTrabajo").DefaultValue = DBNull.Value

            If (blnPresupCantidad) Then
                GridAux.Columns("QPresupTrabajo").DefaultValue = DBNull.Value
            End If

        End If
    End Sub


    ''' <summary>
    ''' Bloquea los controles que se tengan que editar
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub BloquearFichaTrabajo()
        Dim blnBloquear As Boolean

        If rbtVerFicha.Checked Then
            ' Editing is locked only when the budget state is sent or invoiced. Any other state
            ' unlocks the controls.
            blnBloquear = cbxEstado.Value = enumopcEstado.cteEnviado OrElse cbxEstado.Value = enumopcEstado.cteFacturado

            ' The three filter radio buttons are passed along with the page, alongside the lock
            ' flag.
            CommonMembers.BloquearInformacion(TabPageTrabajos, blnBloquear, _
                                                    rbtPorNivelTrabajos, _
                                                    rbtPorMultinivelTrabajos, _
                                                    rbtPresupTrabajos)

            ' Re-running the no-accumulate handler after the lock reapplies whatever that checkbox
            ' controls, so the lock does not leave those controls in the wrong state.
            chkNoAcumular_CheckedChanged(chkNoAcumular, New System.EventArgs)

            ' The two budget total boxes are disabled in every state, including unlocked ones.
            txtPresupTrabajo.Enabled = False
            txtPresupVentaTrabajo.Enabled = False
        End If

    End Sub


    Protected Overridable Sub BloquearGridTrabajo()

        ' New rows are refused when inserts are denied, when no work type is chosen, or when the
        ' budget is sent or invoiced. In all other cases they are allowed.
        If mDenyInsertTrabajos _
           OrElse Length(AdvIDTipoObra.Value) = 0 _
           OrElse cbxEstado.Value = enumopcEstado.cteEnviado _
           OrElse cbxEstado.Value = enumopcEstado.cteFacturado Then

            GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Else
            GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        End If

        ' Deletion from the work grid is switched off in every case, whatever the state.
        GridTrabajos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False

    End Sub


    ''' <summary>
    ''' Filtra los datos que se muestran por pantalla tanto por nivel como por multinivel,
    ''' en el caso del multinivel separa el trabajo padre con el trabajo seleccionado por comas.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub FiltrarGridTrabajos()
        Dim dv As DataView
        Dim flt As Filter
        Dim strFilter As String
        Dim gr As Janus.Windows.GridEX.GridEXRow

        ' Nothing is filtered while the form has no records loaded.
        If RecordsState <> RecordsState.None Then
            
            ' A new view is built on each call, so any earlier filter or sort on the grid is
            ' replaced rather than added to.
            dv = New DataView(dtTrabajos)
            flt = New Filter

            If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then

                If Not IsNothing(drTrabajos) Then
                    ' Rows with TipoLinea 2 stay hidden unless chkVerPorcentajes is checked.
                    If Not chkVerPorcentajes.Checked Then
                        flt.Add(New NumberFilterItem("TipoLinea", FilterOperator.NotEqual, 2))
                    End If

                    ' The per-level view shows the direct children of the current work. If the
                    ' current work has no ID, the per-level branch is skipped and the multilevel
                    ' branch applies only when that radio button is checked.
                    If rbtPorNivelTrabajos.Checked AndAlso Length(drTrabajos("IDTrabajoPresup")) > 0 Then
                        flt.Add(New NumberFilterItem("IDTrabajoPresupPadre", drTrabajos("IDTrabajoPresup")))
                    ElseIf rbtPorMultinivelTrabajos.Checked Then
                        ' With mblnAplicarMultinivel set, the view lists the IDs in the
                        ' comma-separated Hijos field. For example, Hijos "12,15" shows works 12
                        ' and 15, while the current work itself is not in the list.
                        If mblnAplicarMultinivel Then
                            If Length(drTrabajos("Hijos")) > 0 Then
                                flt.Add(New InListFilterItem("IDTrabajoPresup", Split(drTrabajos("Hijos"), ",")))
                            Else
                                ' A work with no listed children shows an empty grid rather than
                                ' every row.
                                flt.Add(New NoRowsFilterItem)
                            End If
                        Else
                            ' Without mblnAplicarMultinivel, the multilevel view excludes the
                            ' current work and matches the other works on type, subtype and
                            ' sub-subtype. Each empty classification field is simply not used as a
                            ' condition.
                            If Length(drTrabajos("IDTrabajoPresup")) > 0 Then
                                flt.Add(New NumberFilterItem("IDTrabajoPresup", FilterOperator.NotEqual, drTrabajos("IDTrabajoPresup")))
                            End If
                            If Length(drTrabajos("IDTipoTrabajo")) > 0 Then
                                flt.Add(New StringFilterItem("IDTipoTrabajo", drTrabajos("IDTipoTrabajo")))
                            End If
                            If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then
                                flt.Add(New StringFilterItem("IDSubTipoTrabajo", drTrabajos("IDSubTipoTrabajo")))
                            End If
                            If Length(drTrabajos("SubSubTipoTrabajo")) > 0 Then
                                flt.Add(New StringFilterItem("SubsubTipoTrabajo", drTrabajos("SUbSubTipoTrabajo")))
                            End If
                        End If
                    End If
                End If

                ' All items added to the filter are joined into one ADO RowFilter expression. An
                ' empty filter leaves every row of dtTrabajos visible.
                strFilter = flt.Compose(New AdoFilterComposer)

                dv.RowFilter = strFilter

                dv.Sort = "Secuencia, CodTrabajo"
                GridTrabajos.DataSource = dv
            
                ' Replacing the DataSource moves the grid's position, so the grid is moved back to
                ' the row holding drTrabajos when that row is still visible.
                If Not drTrabajos Is Nothing Then
                    gr = GridTrabajos.GetRow(drTrabajos)
                    If Not gr Is Nothing Then
                        GridTrabajos.Row = gr.Position
                    End If
                End If
            Else
                ' With no works loaded, the view is limited to the current budget's IDPresup, so
                ' rows added from here belong to that budget.
                flt.Add(New NumberFilterItem("IDPresup", CurrentRow("IDPresup")))
                dv.RowFilter = flt.Compose(New AdoFilterComposer)
                GridTrabajos.DataSource = dv
            End If

            ' The per-level view also runs the grid's GotFocus handler after filtering.
            If rbtPorNivelTrabajos.Checked Then
                GridTrabajos_GotFocus(GridTrabajos, New System.EventArgs)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Filters one concept grid against the selected work. blnPorTrabajo limits it to that work's
    ''' rows, and blnPorMultiNivelTrabajo widens it to related works, then ChangeDefaultViewGrid
    ''' sets the defaults for new rows.
    ''' </summary>
    Protected Overridable Sub FiltrarGrid(ByVal blnPorTrabajo As Boolean, ByVal GridAux As Grid, ByVal dtConcepto As System.Data.DataTable, Optional ByVal blnPorMultiNivelTrabajo As Boolean = False)
        Dim dv As DataView
        Dim flt As Filter
        Dim strFilter As String
        Dim strTabTrabajo As String
        Dim blnNuevo As Boolean
        If RecordsState <> RecordsState.None Then
            dv = New DataView(dtConcepto)
            flt = New Filter
            If Not IsNothing(dtConcepto) AndAlso dtConcepto.Rows.Count > 0 Then
                blnNuevo = False
                strTabTrabajo = DirectCast(TabTrabajos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key
                Select Case strTabTrabajo
                    ' Materials, labour and centres are the tabs that hold increment lines and use
                    ' the sequence order, which blnNuevo marks.
                    Case "Materiales", "Mod", "Centros"
                        blnNuevo = True
                End Select
                ' On those three tabs, rows with TipoIncremento 1 are hidden unless
                ' chkVerPorcentajes is checked.
                If Not chkVerPorcentajes.Checked And blnNuevo Then
                    flt.Add(New NumberFilterItem("TipoIncremento", FilterOperator.NotEqual, 1))
                End If

                If Not IsNothing(drTrabajos) Then
                    ' Per work, only the concept rows whose IDTrabajoPresup matches the selected
                    ' work are kept.
                    If blnPorTrabajo AndAlso Length(drTrabajos("IDTrabajoPresup")) > 0 Then
                        flt.Add(New NumberFilterItem("IDTrabajoPresup", drTrabajos("IDTrabajoPresup")))
                    ElseIf blnPorMultiNivelTrabajo Then
                        If mblnAplicarMultinivel Then
                            If Length(drTrabajos("Hijos")) > 0 Then
                                ' The list holds the current work and its listed children, so a
                                ' row matches either of them.
                                flt.Add(New InListFilterItem("IDTrabajoPresup", Split(drTrabajos("IDTrabajoPresup") & "," & drTrabajos("Hijos"), ",")))
                            Else
                                ' With no listed children, only the current work's own rows are
                                ' shown, instead of the empty result used for the work grid.
                                flt.Add(New NumberFilterItem("IDTrabajoPresup", drTrabajos("IDTrabajoPresup")))
                            End If
                        Else
                            ' Without mblnAplicarMultinivel, rows from every other work of the
                            ' same type, subtype and sub-subtype are shown, and the current work's
                            ' own rows are excluded.
                            If Length(drTrabajos("IDTrabajoPresup")) > 0 Then
                                flt.Add(New NumberFilterItem("IDTrabajoPresup", FilterOperator.NotEqual, drTrabajos("IDTrabajoPresup")))
                            End If
                            If Length(drTrabajos("IDTipoTrabajo")) > 0 Then
                                flt.Add(New StringFilterItem("IDTipoTrabajo", drTrabajos("IDTipoTrabajo")))
                            End If
                            If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then
                                flt.Add(New StringFilterItem("IDSubTipoTrabajo", drTrabajos("IDSubTipoTrabajo")))
                            End If
                            If Length(drTrabajos("SubSubTipoTrabajo")) > 0 Then
                                flt.Add(New StringFilterItem("SubsubTipoTrabajo", drTrabajos("SUbSubTipoTrabajo")))
                            End If
                        End If
                    End If
                End If

                strFilter = flt.Compose(New AdoFilterComposer)
                dv.RowFilter = strFilter
                ' The increment tabs sort by sequence and then by work code. The other tabs sort
                ' by work code only.
                If blnNuevo Then
                    dv.Sort = "Secuencia, CodTrabajo"
                Else
                    dv.Sort = "CodTrabajo"
                End If
                GridAux.DataSource = dv
            Else
                flt.Add(New NumberFilterItem("IDPresup", CurrentRow("IDPresup")))
                dv.RowFilter = flt.Compose(New AdoFilterComposer)
                GridAux.DataSource = dv

                ' When the concept table is empty, adding rows is allowed only if the budget
                ' already has at least one work row to link them to.
                GridAux.AllowAddNew = IIf(IsNothing(dtTrabajos) OrElse dtTrabajos.Rows.Count = 0, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
            End If

            ' Defaults are refreshed on every call, so they follow the work that is selected now.
            ChangeDefaultViewGrid(blnPorTrabajo, GridAux)
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Abre el AdvancedSearch de la Linea de Concepto para hacer el incremento
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Protected Overridable Sub OpenSearchTipoIncremento()
        ' The search is created once, on first use, and then reused, so the event handlers
        ' declared on sctTipoIncremento stay attached to the same object.
        If IsNothing(sctTipoIncremento) Then
            sctTipoIncremento = New AdvancedSearch
            sctTipoIncremento.EntityName = "ObraTrabajoPresup"
        End If

        sctTipoIncremento.Open()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Filtra el AdvancedSearch para obtener solamente las lineas de concepto para un incremento     
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Protected Overridable Sub sctTipoIncremento_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles sctTipoIncremento.SetPredefinedFilter
        ' Results are limited to work lines of the current budget. With no IDPresup, a fixed
        ' filter item is added in place of the budget filter.
        If Length(CurrentRow("IDPresup")) > 0 Then
            e.Filter.Add(New NumberFilterItem("IDPresup", CurrentRow("IDPresup")))
        Else
            e.Filter.Add(New StringFilterItem("1", 2))
        End If

        ' Only concept lines can be picked as an increment.
        e.Filter.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Concepto))
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Crea una linea nueva en el grid con los datos del AdvancedSearch para realizar 
    ''' un incremento    
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Protected Overridable Sub sctTipoIncremento_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctTipoIncremento.SelectionChanged
        ' The selected concept is written into the current row of the grid on the active tab,
        ' using that tab's description and quantity columns. Each quantity is set to 1.
        Dim groTrabajo As Grid
        Select Case DirectCast(TabTrabajos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key

            Case "Materiales"
                groTrabajo = GridMateriales

                groTrabajo.SetValue("DescMaterial", e.Selected.Rows(0)("DescTrabajo"))
                groTrabajo.SetValue("QUnidad", 1)
                groTrabajo.SetValue("QPresup", 1)
            Case "Mod"
                groTrabajo = GridMOD


                groTrabajo.SetValue("DescCategoria", e.Selected.Rows(0)("DescTrabajo"))
                groTrabajo.SetValue("HorasUnidad", 1)
                groTrabajo.SetValue("HorasPresupMod", 1)

            Case "Centros"
                groTrabajo = GridCentros


                groTrabajo.SetValue("DescCentro", e.Selected.Rows(0)("DescTrabajo"))
                groTrabajo.SetValue("HorasUnidad", 1)
                groTrabajo.SetValue("HorasPresupCentro", 1)
        End Select

        groTrabajo.SetValue("IDTrabajoIncremento", e.Selected.Rows(0)("IDTrabajoPresup"))
        ' The concept's amount is stored multiplied by 100; for example, an ImpPresupTrabajoA of
        ' 0.15 becomes an Incremento of 15.
        groTrabajo.SetValue("Incremento", (e.Selected.Rows(0)("ImpPresupTrabajoA") * 100))
        ' TipoIncremento marks the row as an increment, which is the flag that the percentage
        ' filter in FiltrarGrid and the duplicate check test.
        groTrabajo.SetValue("TipoIncremento", enumSiNo.Si)
    End Sub

    ''' <summary>
    ''' Funcion con la que se valida si el incremento ya existe
    ''' </summary>
    ''' <param name="Grid">Grid en el que se realiza el incremento</param>
    ''' <returns>True=Existe   False=No existe</returns>
    Protected Overridable Function ValidaADDIncrementos(ByVal Grid As Grid) As Boolean
        Dim bolExiste As Boolean
        Dim dv As DataView
        Dim flt As Filter
        Dim strTabla As String

        ' The grid's entity name picks which of the three concept tables to search.
        strTabla = Grid.EntityName
        Select Case strTabla
            Case ndMateriales.EntityName
                ' A copy of the table is filtered, so setting RowFilter here does not change the
                ' views that are bound to the grids.
                dv = ndMateriales.Data.Copy.DefaultView
            Case ndMOD.EntityName
                dv = ndMOD.Data.Copy.DefaultView
            Case ndCentros.EntityName
                dv = ndCentros.Data.Copy.DefaultView
        End Select
        flt = New Filter()

        ' An increment counts as a duplicate when the same work already has an increment row
        ' pointing to the same concept.
        flt.Add(New NumberFilterItem("IDTrabajoPresup", Grid.Value("IDTrabajoPresup")))
        flt.Add(New BooleanFilterItem("TipoIncremento", True))
        flt.Add(New NumberFilterItem("IDTrabajoIncremento", Grid.Value("IDTrabajoIncremento")))

        dv.RowFilter = flt.Compose(New AdoFilterComposer)

        ' Any match shows a warning and returns True. No match returns False without a message.
        If dv.Count > 0 Then
            bolExiste = True
            ExpertisApp.GenerateMessage("Ya existe este incremento para este trabajo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Return bolExiste
    End Function


    ''' <summary>
    ''' Handles all three materials radio buttons. Only the options panel's visibility and a refresh
    ''' of the materials tab depend on which one is checked.
    ''' </summary>
    Protected Overridable Sub MaterialChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPresupMat.CheckedChanged, rbtPorNivelMat.CheckedChanged, rbtPorMultinivelMat.CheckedChanged
        ' Nothing changes until the budget has work rows.
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            ' The extra options panel is shown only in the per-level and multilevel views.
            pnlVerMaterial.Visible = rbtPorNivelMat.Checked Or rbtPorMultinivelMat.Checked

            ' The blnChecked flag skips the refresh. Otherwise CheckedAll runs, and the tab click
            ' handler is re-run so the materials grid and its totals are rebuilt with the new
            ' choice.
            If Not IsNothing(CurrentData()) AndAlso Not blnChecked Then
                CheckedAll()
                TabTrabajos_Click(TabTrabajos, New System.EventArgs)
            End If
        End If

    End Sub

#End Region

End Class
End Namespace
