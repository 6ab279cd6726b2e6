' Filters, binds and edits the job-related grids of the works maintenance form, and opens the
' billing-milestone dialog for planned lines. FiltrarGrid builds a DataView over a concept table,
' filtering by the current IDObra and the job row held in drTrabajos, and binds it to a grid; its
' short overload recovers the table from a grid that is already bound. The radio-button handler
' and the increment search reuse the shared fields drTrabajos, dtTrabajos and the selected tab
' keys. Increment lines get TipoIncremento = Si when picked in the search, and default to No when
' entered by hand. With Option Compare Text, the tab-key and EntityName string comparisons here
' ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum.enumSiNo
Imports Cyrinex.Expertis.Business.BusinessEnum.enumomTipoFacturacion
Imports Cyrinex.Expertis.Business.BusinessEnum.enumotTipoFacturacion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum.enumFrmComprobantesCompra
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Runtime.InteropServices.OptionalAttribute
Imports Cyrinex.Expertis.Business.BusinessEnum.enumTipoLineaTrabajo
Imports Cyrinex.Expertis.Business.BusinessEnum.enumomEstadoFactura
Imports Cyrinex.Expertis.Business.BusinessEnum.enumomEstado
Imports Cyrinex.Expertis.Business.BusinessEnum.enumTipoFactura
Imports Cyrinex.Expertis.Business.BusinessEnum.enumFacturadoObra
Partial Public Class MntoObras
    Inherits SimpleMnto

    ''' <summary>
    ''' When unchecked, FiltrarGrid hides rows with TipoIncremento = Si on the Materiales, Mod and
    ''' Centros tabs.
    ''' </summary>
    Public WithEvents chkVerPorcentajes As UI.CheckBox
    ''' <summary>
    ''' Only its EntityName is used here, so that FiltrarGrid can treat the progress grid
    ''' differently.
    ''' </summary>
    Public WithEvents GridAvanceTrabajo As UI.Grid

    ' Incremento a nivel de tipos de trabajo (tarea en varios)

#Region "Funciones Privadas"

    ''' <summary>
    ''' Does nothing while RecordsState is Locked. Otherwise it rebinds GridAux to a fresh DataView
    ''' over dtConcepto, so each call replaces the previous filter instead of adding to it. The sort
    ''' depends on the mode: progress sorts by Periodo, the material tabs by Secuencia then
    ''' CodTrabajo, and anything else by CodTrabajo.
    ''' </summary>
    Protected Overridable Sub FiltrarGrid(ByVal blnPorTrabajo As Boolean, _
                                          ByVal GridAux As UI.Grid, _
                                          ByVal dtConcepto As DataTable, _
                                          Optional ByVal blnPorMultiNivelTrabajo As Boolean = False, _
                                          Optional ByVal blnAvanceTrabajo As Boolean = False)

        If (Not RecordsState = Engine.UI.RecordsState.Locked) Then
            Dim dvConcepto As DataView

            dvConcepto = New DataView(dtConcepto)

            Dim Filter2 As Filter
            Dim Filtro As Filter

            Filtro = New Filter
            ' Progress views (blnAvanceTrabajo) are not restricted to the current IDObra.
            If Not blnAvanceTrabajo Then
                Filtro.Add(New NumberFilterItem("IDObra", CurrentRow("IDObra")))
            End If

            Dim _esMaterial As Boolean

            If Not IsNothing(dtConcepto) AndAlso dtConcepto.Rows.Count > 0 Then
                _esMaterial = False
                ' The tab key decides whether the percentage-increment filter and the Secuencia
                ' sort apply.
                Dim KeyTab As String = CType(TabTrabajos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key

                If KeyTab = "Materiales" OrElse KeyTab = "Mod" OrElse KeyTab = "Centros" Then
                    _esMaterial = True
                End If
                If Not chkVerPorcentajes.Checked And _esMaterial Then
                    Filtro.Add(New NumberFilterItem("TipoIncremento", FilterOperator.NotEqual, enumSiNo.Si))
                End If
                If Not drTrabajos Is Nothing Then
                    ' Per-job mode shows only the selected job's rows, and only when that row has
                    ' an IDTrabajo. Without one, control falls through to the multilevel branch.
                    If blnPorTrabajo AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
                        Filtro.Add(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")))
                    Else
                        If blnPorMultiNivelTrabajo Then
                            ' Si Es por trabajo o tipoTrabajo
                            ' Si la obra no es del tipo albarán
                            If mblnAplicarMultinivel Then
                                ' This Or group matches the job itself or any ID in its
                                ' comma-separated Hijos list. For example, IDTrabajo 7 with Hijos
                                ' "12,15" shows rows for 7, 12 and 15.
                                Filter2 = New Filter(FilterUnionOperator.Or)
                                Filter2.Add(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")))
                                If Length(drTrabajos("Hijos")) > 0 Then
                                    Filter2.Add(New InListFilterItem("IDTrabajo", Split(drTrabajos("Hijos"), ","), FilterType.Numeric))
                                End If
                                Filtro.Add(Filter2)

                            Else
                                ' Without multilevel, rows of the same type, subtype and
                                ' sub-subtype are shown, excluding the selected job's own rows.
                                ' Each criterion is added only when the job row has a value for
                                ' it.
                                If Length(drTrabajos("IDTrabajo")) > 0 Then _
                                    Filtro.Add(New NumberFilterItem("IDTrabajo", FilterOperator.NotEqual, drTrabajos("IDTrabajo")))
                                If Length(drTrabajos("IDTipoTrabajo")) > 0 Then _
                                    Filtro.Add(New StringFilterItem("IDTipoTrabajo", drTrabajos("IDTipoTrabajo")))
                                If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then _
                                    Filtro.Add(New StringFilterItem("IDSubTipoTrabajo", drTrabajos("IDSubTipoTrabajo")))
                                If Length(drTrabajos("SubSubTipoTrabajo")) > 0 Then _
                                    Filtro.Add(New StringFilterItem("SubsubTipoTrabajo", drTrabajos("SUbSubTipoTrabajo")))
                            End If
                        End If
                    End If
                End If

                dvConcepto.RowFilter = Filtro.Compose(New AdoFilterComposer)
                If blnAvanceTrabajo Then
                    dvConcepto.Sort = "Periodo"
                ElseIf _esMaterial Then
                    dvConcepto.Sort = "Secuencia, CodTrabajo"
                Else
                    dvConcepto.Sort = "CodTrabajo"
                End If
                GridAux.DataSource = dvConcepto
            Else
                ' An empty or missing table is still bound with the same filter, so the grid is
                ' cleared rather than left showing stale rows.
                dvConcepto.RowFilter = Filtro.Compose(New AdoFilterComposer)
                GridAux.DataSource = dvConcepto
                If GridAux.EntityName <> GridAvanceTrabajo.EntityName Then
                    ' The control grids and GridTareas keep their AllowAddNew setting. Other grids
                    ' allow new rows only when dtTrabajos has at least one row.
                    Dim _blnTrabajosVacio As Boolean = IsNothing(dtTrabajos) OrElse dtTrabajos.Rows.Count = 0
                    If GridAux.EntityName = GridMODControl.EntityName OrElse _
                        GridAux.EntityName = GridMaterialControl.EntityName OrElse _
                        GridAux.EntityName = GridCentroControl.EntityName OrElse _
                        GridAux.EntityName = GridGastosControl.EntityName OrElse _
                        GridAux.EntityName = GridVariosControl.EntityName OrElse _
                                              GridAux.EntityName = GridTareas.EntityName Then
                    Else
                        GridAux.AllowAddNew = IIf(_blnTrabajosVacio, Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)
                    End If
                End If

            End If

            ' Runs in both branches, so the grid's default view always follows blnPorTrabajo.
            ChangeDefaultViewGrid(blnPorTrabajo, GridAux)

        End If
    End Sub
    ''' <summary>
    ''' Takes the table behind the grid's current DataSource. If that source is a DataView, its
    ''' underlying Table is used, so earlier row filters do not stack up. blnAvanceTrabajo keeps its
    ''' default of False here, so the IDObra filter applies.
    ''' </summary>
    Protected Overridable Sub FiltrarGrid(ByVal blnPorTrabajo As Boolean, _
                                          ByVal GridAux As UI.Grid, _
                                          Optional ByVal blnPorMultiNivelTrabajo As Boolean = False)
        Dim dt As DataTable
        If TypeOf GridAux.DataSource Is DataView Then dt = CType(GridAux.DataSource, DataView).Table Else dt = CType(GridAux.DataSource, DataTable)
        FiltrarGrid(blnPorTrabajo, GridAux, dt, blnPorMultiNivelTrabajo)
    End Sub
    ''' <summary>
    ''' Handles all three planned-view radio buttons. The panel shows for the per-level and
    ''' multilevel options. Nothing happens when dtTrabajos is empty, and CheckedAll and the tab
    ''' refresh run only when CurrentData exists and blnChecked is False.
    ''' </summary>
    Protected Overridable Sub PrevistosChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPrevObra.CheckedChanged, rbtPorNivelPrev.CheckedChanged, rbtPorMultinivelPrev.CheckedChanged

        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            pnlVerPrevistos.Visible = rbtPorNivelPrev.Checked Or rbtPorMultinivelPrev.Checked
            If Not IsNothing(CurrentData) AndAlso Not blnChecked Then
                CheckedAll()
                TabPrevistos_Click(TabPrevistos, New EventArgs)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Compares the job's billing type with TipoFacturacion, treating a null value as porConcepto.
    ''' When there are no jobs or the ID is not found, no Return runs, so the function yields False.
    ''' </summary>
    Protected Overridable Function ValidarTipoFacturacionTrabajo(ByVal IDTrabajo As Integer, ByVal TipoFacturacion As enumotTipoFacturacion) As Boolean
        If Not dtTrabajos Is Nothing AndAlso dtTrabajos.Rows.Count > 0 Then
            Dim drTrabajo As DataRow = (From dr As DataRow In dtTrabajos Where dr("IDTrabajo") = IDTrabajo).FirstOrDefault
            If Not drTrabajo Is Nothing Then Return Nz(drTrabajo("TipoFacturacion"), enumotTipoFacturacion.porConcepto) = TipoFacturacion
        End If
    End Function
    ''' <summary>
    ''' True for a billable Trabajo line billed by milestones, or for any Albarán line. Every other
    ''' case, including an ID that is not found, falls through to the default False.
    ''' </summary>
    Protected Overridable Function ValidarTipoFacturacionTrabajoConcepto(ByVal IDTrabajoPadre As Integer) As Boolean
        If Not dtTrabajos Is Nothing AndAlso dtTrabajos.Rows.Count > 0 Then
            Dim drTrabajo As DataRow = (From dr As DataRow In dtTrabajos Where dr("IDTrabajo") = IDTrabajoPadre).FirstOrDefault
            If Not drTrabajo Is Nothing Then
                If (drTrabajo("Tipolinea") = enumTipoLineaTrabajo.Trabajo _
                  AndAlso Nz(drTrabajo("TipoFacturacion"), enumotTipoFacturacion.porConcepto) = enumotTipoFacturacion.HitosdeFacturacion) _
                  AndAlso drTrabajo("Facturable") Then
                    Return True
                ElseIf drTrabajo("Tipolinea") = enumTipoLineaTrabajo.Albarán Then
                    Return True
                End If
            End If

        End If
    End Function
    Protected Overridable Sub CargarFormVencimientos()

        Dim grid As UI.Grid
        Dim ClaseVencimiento As enumottfClaseVencimiento
        ' The planned tab selects both the grid whose current row is used and the vencimiento
        ' class passed to the dialog.
        Select Case CType(TabPrevistos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key

            Case "MaterialesPrev"
                grid = GridMaterialPrev
                ClaseVencimiento = enumottfClaseVencimiento.Materiales

            Case "MODPrev"
                grid = GridMODPrev
                ClaseVencimiento = enumottfClaseVencimiento.ManoObra

            Case "CentrosPrev"
                grid = GridCentrosPrev
                ClaseVencimiento = enumottfClaseVencimiento.Centros

            Case "GastosPrev"
                grid = GridGastosPrev
                ClaseVencimiento = enumottfClaseVencimiento.GastosViaje

            Case "VariosPrev"
                grid = GridVariosPrev
                ClaseVencimiento = enumottfClaseVencimiento.Varios

        End Select
        ' The checks run in order: the job is billed by milestones, then the line is Facturable,
        ' then the line qualifies. Each failure stops with its own message.
        If ValidarTipoFacturacionTrabajo(grid.Value("IDTrabajo"), enumotTipoFacturacion.HitosdeFacturacion) Then
            If CBool(grid.Value("Facturable")) Then
                ' Centros and Varios lines qualify by class alone. Other classes also need the
                ' line's own TipoFacturacion to be HitosdeFacturacion.
                If ClaseVencimiento = enumottfClaseVencimiento.Centros OrElse ClaseVencimiento = enumottfClaseVencimiento.Varios OrElse _
                    Nz(grid.Value("TipoFacturacion"), Nothing) = enumomTipoFacturacion.HitosdeFacturacion Then
                    ' Uses the first selected grid item's underlying row.
                    Dim drEst As DataRowView = grid.SelectedItems(0).GetRow.DataRow
                    Dim frmVenc As FrmGeneraVencimientos = New FrmGeneraVencimientos()

                    ' The job quantity comes from the drTrabajos row, not from the grid line.
                    frmVenc.QPrevTrabajo = drTrabajos("QPrev")
                    frmVenc.AbrirGeneracionVencimientos(drEst.Row, CurrentRow, ClaseVencimiento)
                    ' Reloads the form data after the dialog returns.
                    RequeryData()
                Else
                    ExpertisApp.GenerateMessage("La línea seleccionada no es facturable por Hitos de Facturación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ExpertisApp.GenerateMessage("La línea seleccionada no es facturable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("La línea seleccionada es facturable por trabajo completo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region "Búsqueda avanzada de Tipo de incrementos"

    ''' <summary>
    ''' Creates the search object on first use and reuses the same instance on later calls.
    ''' </summary>
    Protected Overridable Sub OpenSearchTipoIncremento()
        ' Incremento a nivel de tipos de trabajo (tarea en varios)
        If IsNothing(sctTipoIncremento) Then
            sctTipoIncremento = New UI.AdvancedSearch
            sctTipoIncremento.EntityName = "ObraTrabajo"
        End If
        sctTipoIncremento.Open()

    End Sub

    '---------------------------------------------------------------------------------------------------
    '   Clase:  MntoObras.vb
    '   Metodo: sctTipoIncremento_SetPredefinedFilter
    '---------------------------------------------------------------------------------------------------
    Protected Overridable Sub sctTipoIncremento_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles sctTipoIncremento.SetPredefinedFilter
        ' Incremento a nivel de tipos de trabajo (tarea en varios)
        If Length(CurrentRow("IDObra")) > 0 Then
            ' Limits the search to the current work's job rows.
            e.Filter.Add(New NumberFilterItem("IDObra", CurrentRow("IDObra")))
        Else
            ' With no IDObra on the current record, the search returns no rows at all.
            e.Filter.Add(New NoRowsFilterItem)
        End If
        ' Only TipoTrabajo lines can be chosen as an increment.
        e.Filter.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.TipoTrabajo))
    End Sub

    '---------------------------------------------------------------------------------------------------
    '   Clase:  MntoObras.vb
    '   Metodo: sctTipoIncremento_SelectionChanged
    '---------------------------------------------------------------------------------------------------
    Protected Overridable Sub sctTipoIncremento_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctTipoIncremento.SelectionChanged
        ' Incremento a nivel de tipos de trabajo (tarea en varios)
        Dim grid As UI.Grid

        ' The grid is chosen by the TabTrabajos key, but the values are written into the matching
        ' planned grid. Only the first selected row is read.
        Select Case CType(TabTrabajos, Janus.Windows.UI.Tab.UITab).SelectedTab.Key
            Case "Materiales"
                grid = GridMaterialPrev
                grid.SetValue("DescMaterial", e.Selected.Rows(0)("DescTrabajo"))
                ' Quantities are set to 1, so the line stands for a single unit that carries the
                ' increment.
                grid.SetValue("QUnidad", 1)
                grid.SetValue("QPrev", 1)
            Case "Mod"
                grid = GridMODPrev
                grid.SetValue("DescCategoria", e.Selected.Rows(0)("DescTrabajo"))
                grid.SetValue("HorasUnidad", 1)
                grid.SetValue("HorasPrevMod", 1)
            Case "Centros"
                grid = GridCentrosPrev
                grid.SetValue("DescCentro", e.Selected.Rows(0)("DescTrabajo"))
                grid.SetValue("HorasUnidad", 1)
                grid.SetValue("HorasPrevCentro", 1)
        End Select
        grid.SetValue("IDTrabajoIncremento", e.Selected.Rows(0)("IDTrabajo"))
        ' The job's ImpPrevTrabajoA is scaled by 100, so 0.15 is stored as 15.
        grid.SetValue("Incremento", e.Selected.Rows(0)("ImpPrevTrabajoA") * 100)
        ' Marks the line as an increment, which makes FiltrarGrid hide it while chkVerPorcentajes
        ' is unchecked.
        grid.SetValue("TipoIncremento", enumSiNo.Si)
    End Sub

#End Region

    ''' <summary>
    ''' Picks the data table whose EntityName matches the grid, limited to materials, labour and
    ''' centres. Returns True after warning the user when a duplicate is found.
    ''' </summary>
    Protected Overridable Function ValidaADDIncrementos(ByVal Grid As UI.Grid) As Boolean
        Dim dt As DataTable
        Select Case Grid.EntityName
            Case ndMateriales.EntityName
                dt = ndMateriales.Data
            Case ndMOD.EntityName
                dt = ndMOD.Data
            Case ndCentros.EntityName
                dt = ndCentros.Data
        End Select
        ' A duplicate is an existing row of the same job whose IDTrabajoIncremento equals the
        ' increment chosen on the current grid row.
        Dim nIncrementos As Integer = (From dr As DataRow In dt _
                                        Where Not dr.IsNull("IDTrabajoIncremento") AndAlso dr("IDTrabajoIncremento") = Grid.Value("IDTrabajoIncremento") _
                                        AndAlso Engine.Global.Eq(dr("IDTrabajo"), Grid.Value("IDTrabajo")) _
                                        ).Count
        ' If no duplicate exists, no Return runs and the function yields False.
        If nIncrementos > 0 Then
            ExpertisApp.GenerateMessage("Ya existe este incremento para este trabajo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        Else
        End If

    End Function

    Protected Overridable Sub GridMaterialPrev_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialPrev.GotFocus
        With GridMaterialPrev

            ' These defaults are reapplied every time the grid gets focus, so new rows follow the
            ' current record and the job selected at that moment.
            .Columns("IDObra").DefaultValue = CurrentRow("IDObra")
            .Columns("PrecioPrevMatA").DefaultValue = 0
            .Columns("PrecioVentaA").DefaultValue = 0
            .Columns("ImpPrevMatA").DefaultValue = 0
            .Columns("ImpPrevMatVentaA").DefaultValue = 0
            .Columns("QUnidad").DefaultValue = 0
            .Columns("QPrev").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("DtoVenta1").DefaultValue = 0
            .Columns("DtoVenta2").DefaultValue = 0
            .Columns("DtoVenta3").DefaultValue = 0
            .Columns("EstadoFactura").DefaultValue = enumomEstadoFactura.sinFacturar
            .Columns("Estado").DefaultValue = enumomEstado.Sincomprometer
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("Facturable").DefaultValue = False
            .Columns("Manual").DefaultValue = False
            ' Job defaults apply only in per-level view and only when the selected row is a
            ' Trabajo or Mixto line. A null TipoLinea counts as Trabajo.
            If rbtPorNivelPrev.Checked AndAlso Not drTrabajos Is Nothing AndAlso _
                (Nz(drTrabajos("TipoLinea"), enumTipoLineaTrabajo.Trabajo) = enumTipoLineaTrabajo.Trabajo OrElse _
                 Nz(drTrabajos("TipoLinea"), enumTipoLineaTrabajo.Trabajo) = enumTipoLineaTrabajo.Mixto) Then
                If Length(drTrabajos("IDTrabajo")) > 0 Then .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                If Length(drTrabajos("CodTrabajo")) > 0 Then .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If Length(drTrabajos("QPrev")) > 0 Then .Columns("QPrevTrabajo").DefaultValue = drTrabajos("QPrev")
                ' Facturable is copied from the job only when the job bills by milestones.
                ' Otherwise it keeps the False default set above.
                If Length(drTrabajos("Facturable")) > 0 AndAlso Nz(drTrabajos("TipoFacturacion"), enumotTipoFacturacion.porConcepto) = enumotTipoFacturacion.HitosdeFacturacion Then .Columns("Facturable").DefaultValue = drTrabajos("Facturable")
            Else
                ' Outside that case, the job columns are cleared so that new rows do not inherit a
                ' job selected earlier.
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = System.DBNull.Value
                .Columns("QPrevTrabajo").DefaultValue = System.DBNull.Value
            End If

            ' Lines default to expedible only when the current record has an IDCliente.
            .Columns("Expedible").DefaultValue = Length(CurrentRow("IDCliente")) > 0
            ' Rows entered by hand are not increments, so they stay visible whatever the
            ' chkVerPorcentajes setting.
            .Columns("TipoIncremento").DefaultValue = enumSiNo.No
        End With

    End Sub

End Class
