Option Compare Text

''' <summary>
''' The rental screen's members its other files call: the work orders' card, grid and tabs, the locks
''' that follow the contract's state, and the actions of its toolbar and grids.
''' </summary>
Partial Public Class MntoAlquiler

    ' The customer search of "Cambiar Cliente del Alquiler" (assigning it connects its handler).
    Private WithEvents advCambioCliente As AdvancedSearch

#Region " Trabajos "

    ''' <summary>The work order of IDTrabajo among the rental's (dtTrabajos), or Nothing.</summary>
    Private Function GetdrTrabajos(ByVal IDTrabajo As Integer) As DataRow
        If dtTrabajos Is Nothing Then Return Nothing
        For Each dr As DataRow In dtTrabajos.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("IDTrabajo")) > 0 AndAlso CInt(dr("IDTrabajo")) = IDTrabajo Then Return dr
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The orders grid shows the rental's work orders, without those in the state chosen in
    ''' "Estado distinto de" and narrowed to the code typed in the search box, as the tree does.
    ''' </summary>
    Private Sub FiltrarGridTrabajos()
        If IsNothing(Me.CurrentRow) OrElse dtTrabajos Is Nothing Then Exit Sub
        ' The grid lists a copy of the work orders: their changes are saved once, through the
        ' contract's work orders (ndTrabajos), not again as the grid's own.
        Dim dtLista As DataTable = dtTrabajos.Copy()
        dtLista.AcceptChanges()
        Dim dv As New DataView(dtLista)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))
        If Length(Me.cbxEstadoDistintoDE.Value) > 0 Then f.Add("Estado", FilterOperator.NotEqual, Me.cbxEstadoDistintoDE.Value)
        If Length(Me.txtOServicioFind.Text) > 0 Then f.Add(New LikeFilterItem("CodTrabajo", "*" & Me.txtOServicioFind.Text & "*"))
        dv.RowFilter = f.Compose(New AdoFilterComposer)
        dv.Sort = "Secuencia Desc"
        Me.GridTrabajos.DataSource = dv
    End Sub

    ''' <summary>
    ''' A detail grid of the work orders' tabs shows the lines of the chosen work order (the "Por
    ''' Orden de Servicio" option) or those of the whole rental.
    ''' </summary>
    Private Sub FiltrarGridTrabajo(ByVal grid As Grid, ByVal blnPorTrabajo As Boolean)
        Dim dt As DataTable = Nothing
        If TypeOf grid.DataSource Is DataView Then
            dt = CType(grid.DataSource, DataView).Table
        ElseIf TypeOf grid.DataSource Is DataTable Then
            dt = CType(grid.DataSource, DataTable)
        End If
        If dt Is Nothing Then Exit Sub
        Dim dv As New DataView(dt)
        If blnPorTrabajo AndAlso dt.Columns.Contains("IDTrabajo") Then
            If drTrabajos Is Nothing Then
                dv.RowFilter = "1 = 0"
            Else
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")))
                dv.RowFilter = f.Compose(New AdoFilterComposer)
            End If
        End If
        grid.DataSource = dv
        ' A new line belongs to the work order shown.
        If blnPorTrabajo AndAlso Not drTrabajos Is Nothing AndAlso Not grid.Columns("IDTrabajo") Is Nothing Then
            grid.Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the selected work orders' tab: the orders grid, or the materials, incidents,
    ''' milestones or operators of the chosen work order (or of the whole rental).
    ''' </summary>
    Private Sub TabTrabajos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTrabajos.Click
        If IsNothing(Me.TabTrabajos.SelectedTab) OrElse IsNothing(Me.CurrentRow) Then Exit Sub
        Select Case Me.TabTrabajos.SelectedTab.Key
            Case "Trabajos"
                If Me.rbtPorOServicio.Checked Then Me.FiltrarGridTrabajos()
            Case "Articulos"
                Me.FiltrarGridTrabajo(Me.GridMaterial, Me.rbtMaterialOServicio.Checked)
            Case "Incidencias"
                Me.FiltrarGridTrabajo(Me.GridIncidencias, Me.rbtIncidenciasOServicio.Checked)
            Case "Hitos"
                Me.FiltrarGridTrabajo(Me.GridVencimientos, Me.rbtHitosOServicio.Checked)
                Me.TotalesHitos()
            Case "Personal"
                Me.FiltrarGridTrabajo(Me.GridOperariosOrdenServicio, Me.rbtOperariosOServicio.Checked)
        End Select
    End Sub

    ''' <summary>The milestones' totals (planned and invoiced amounts) of the lines shown.</summary>
    Private Sub TotalesHitos()
        Dim dblTotal, dblFacturado As Double
        Dim dv As DataView = Nothing
        If TypeOf Me.GridVencimientos.DataSource Is DataView Then dv = CType(Me.GridVencimientos.DataSource, DataView)
        If Not dv Is Nothing Then
            For Each drv As DataRowView In dv
                If dv.Table.Columns.Contains("ImpVencimientoA") Then dblTotal += CDbl(Nz(drv("ImpVencimientoA"), 0))
                If dv.Table.Columns.Contains("IDFactura") AndAlso Length(drv("IDFactura")) > 0 AndAlso dv.Table.Columns.Contains("ImpVencimientoA") Then dblFacturado += CDbl(Nz(drv("ImpVencimientoA"), 0))
            Next
        End If
        Me.txtTotalVtoA.Value = dblTotal
        Me.txtTotalA.Value = dblFacturado
    End Sub

    ''' <summary>
    ''' True when the work order IDTrabajo is billed the way given (a work order not found is not).
    ''' </summary>
    Private Function ValidarTipoFacturacionTrabajo(ByVal IDTrabajo As Integer, ByVal TipoFacturacion As enumotTipoFacturacion) As Boolean
        Dim dr As DataRow = Me.GetdrTrabajos(IDTrabajo)
        If dr Is Nothing Then Return False
        Return CInt(Nz(dr("TipoFacturacion"), 0)) = CInt(TipoFacturacion)
    End Function

#End Region

#Region " Bloqueos y acciones "

    ''' <summary>
    ''' A closed contract can't be changed: its grids take no new lines and its card no edits; the
    ''' customer stays fixed while the contract is blocked (material out) and may only be changed
    ''' through "Cambiar Cliente del Alquiler".
    ''' </summary>
    Private Sub BloqueosNavegando()
        If IsNothing(Me.CurrentRow) Then Exit Sub
        Dim blnCerrado As Boolean = (Length(Me.cbxEstado.Value) > 0 AndAlso CInt(Me.cbxEstado.Value) = CInt(enumocEstado.Cerrado))
        Dim blnBloqueado As Boolean = CBool(Nz(Me.CurrentRow("Bloqueado"), False))
        Me.lblBloqueado.Visible = blnBloqueado
        Me.AdvIDCliente.Enabled = Not blnBloqueado
        Dim allow As Janus.Windows.GridEX.InheritableBoolean = If(blnCerrado, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
        For Each g As Grid In New Grid() {Me.GridTrabajos, Me.GridMaterial, Me.GridIncidencias, Me.GridVencimientos, Me.GridOperariosOrdenServicio, _
                                          Me.GridRepresentantes, Me.GridActividades, Me.GridRecursos, Me.GridSeguros, Me.GridSegurosArticulos, _
                                          Me.GridSegurosTarifas, Me.GridSegurosDtos, Me.GridSegurosExcesoContadores}
            g.AllowAddNew = allow
            g.AllowDelete = allow
        Next
        Me.pnlFichaTrabajo.Enabled = Not blnCerrado
    End Sub

    ''' <summary>
    ''' The customer's actions need a customer; the contacts, returns, billing and follow-up need a
    ''' saved contract; billing and prebilling are not offered on a closed one.
    ''' </summary>
    Private Sub ActiveExecuteActions()
        If IsNothing(Me.CurrentRow) Then Exit Sub
        Dim blnCliente As Boolean = Length(Me.CurrentRow("IDCliente")) > 0
        Dim blnObra As Boolean = Me.CurrentRow.RowState <> DataRowState.Added AndAlso Length(Me.CurrentRow("IDObra")) > 0
        Dim blnCerrado As Boolean = (Length(Me.cbxEstado.Value) > 0 AndAlso CInt(Me.cbxEstado.Value) = CInt(enumocEstado.Cerrado))
        ActivarAccion(cnDIRECCIONENVIOFACTURA, blnCliente AndAlso blnObra)
        ActivarAccion(cnPERSONASCONTACTO, blnCliente AndAlso blnObra)
        ActivarAccion(cnABRIRCLIENTE, blnCliente)
        ActivarAccion(cnRIESGOCLIENTE, blnCliente)
        ActivarAccion(cnCAMBIARCLIENTE, blnObra AndAlso Not blnCerrado)
        ActivarAccion(cnAVISOSRETORNO, blnObra)
        ActivarAccion(cnRETORNOSMATERIAL, blnObra)
        ActivarAccion(cnPREFACTURACION, blnObra AndAlso Not blnCerrado)
        ActivarAccion(cnFACTURACION, blnObra AndAlso Not blnCerrado)
        ActivarAccion(cnSEGUIMIENTO, blnObra)
        ActivarAccion(cnINCIDENCIASFACTURACION, blnObra)
    End Sub

    Private Sub ActivarAccion(ByVal strAccion As String, ByVal blnActiva As Boolean)
        Dim cmdActions As Janus.Windows.UI.CommandBars.UICommand = Me.UiCommandManager1.Commands("ExecuteActions")
        If cmdActions Is Nothing Then Exit Sub
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = cmdActions.Commands(strAccion)
        If Not cmd Is Nothing Then cmd.Enabled = If(blnActiva, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
    End Sub

    ''' <summary>
    ''' Changes the rental's customer, also when the contract is blocked: the customer chosen in the
    ''' search becomes the contract's, and the contract's rules refill the customer's data.
    ''' </summary>
    Private Sub AccionCambiarCliente()
        If IsNothing(Me.CurrentRow) OrElse Length(Me.CurrentRow("IDObra")) = 0 Then Exit Sub
        Me.advCambioCliente = New AdvancedSearch
        Me.advCambioCliente.EntityName = "Cliente"
        Me.advCambioCliente.ViewName = "tbMaestroCliente"
        Me.advCambioCliente.Open()
    End Sub

    Private Sub advCambioCliente_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advCambioCliente.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Dim strIDCliente As String = e.Selected.Rows(0)("IDCliente") & String.Empty
            If Length(strIDCliente) > 0 AndAlso strIDCliente <> Me.CurrentRow("IDCliente") & String.Empty Then
                Me.CurrentRow("IDCliente") = strIDCliente
            End If
        End If
    End Sub

    ''' <summary>The rental's calendar (the project calendar's screen, as the projects open it).</summary>
    Private Sub VerCalendarioAlquiler()
        If IsNothing(Me.CurrentRow) OrElse Length(Me.CurrentRow("IDObra")) = 0 Then Exit Sub
        ExpertisApp.OpenForm("CALOBRA", New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))
    End Sub

    ''' <summary>The sales invoice of the chosen milestone, when it has been invoiced.</summary>
    Private Sub AccionAbrirFacturaVenta()
        If Me.GridVencimientos.Row = -1 Then Exit Sub
        Dim IDFactura As Object = Me.GridVencimientos.Value("IDFactura")
        If Nz(IDFactura, 0) > 0 Then
            ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", CInt(IDFactura)))
        Else
            ExpertisApp.GenerateMessage("El hito no está facturado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>The availability of the chosen material line's article (the availability screen).</summary>
    Private Sub AccionVerDisponibilidad()
        If Me.GridMaterial.Row = -1 Then Exit Sub
        Dim strIDArticulo As String = Me.GridMaterial.Value("IDMaterial") & String.Empty
        If Length(strIDArticulo) > 0 Then
            ExpertisApp.OpenForm("DISP", New StringFilterItem("IDArticulo", strIDArticulo))
        End If
    End Sub

    ''' <summary>
    ''' Imports the structure of the chosen material line's article as lines of its work order (the
    ''' structure import dialog); a line of a structure already imported, or without article or
    ''' warehouse, imports nothing.
    ''' </summary>
    Private Sub AccionImportarEstructura()
        If Me.GridMaterial.Row = -1 Then Exit Sub
        With Me.GridMaterial
            If Length(.Value("IDLineaMaterialPadre")) = 0 AndAlso Length(.Value("IDMaterial")) > 0 AndAlso Length(.Value("IDAlmacen")) > 0 Then
                Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.frmImpEstructura
                frm.IDObra = .Value("IDObra")
                frm.IDTrabajo = .Value("IDTrabajo")
                frm.IDArticulo = .Value("IDMaterial")
                frm.DescArticulo = .Value("DescMaterial")
                frm.IDLineaMaterial = .Value("IDLineaMaterial")
                frm.TipoFacturacion = .Value("TipoFacturacion")
                frm.Expedible = .Value("Expedible")
                frm.Facturable = .Value("Facturable")
                frm.QPrevTrabajo = .Value("QPrevTrabajo")
                frm.QUnidad = .Value("QUnidad")
                Dim drTrabajo As DataRow = Me.GetdrTrabajos(CInt(Nz(.Value("IDTrabajo"), 0)))
                frm.FechaInicioTrabajo = If(drTrabajo Is Nothing, Date.MinValue, Nz(drTrabajo("FechaInicio"), Date.MinValue))
                frm.ShowDialog()
                Me.RefreshAlquiler()
            End If
        End With
    End Sub

#End Region

#Region " Carga del alquiler "

    ''' <summary>
    ''' A contract loaded: its work orders (dtTrabajos) fill the tree, the first one (or the one asked
    ''' for) fills the card, and the locks and actions follow the contract.
    ''' </summary>
    Private Sub MntoAlquiler_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        dtTrabajos = ndTrabajos.Data
        If IsNothing(dtTrabajos) Then Exit Sub
        If Not (Me.blnVerTrabajo AndAlso Me.intTrabajoActual > 0 AndAlso Not Me.GetdrTrabajos(Me.intTrabajoActual) Is Nothing) Then
            Me.intTrabajoActual = 0
            For Each dr As DataRow In dtTrabajos.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    Me.intTrabajoActual = CInt(dr("IDTrabajo"))
                    Exit For
                End If
            Next
        End If
        Me.drTrabajos = Me.GetdrTrabajos(Me.intTrabajoActual)
        Me.BindingDetalleTrabajo()
        If Not Me.drTrabajos Is Nothing Then Me.GetDatosTrabajo(Me.drTrabajos)
        Me.pnlFichaTrabajo.Enabled = Not Me.drTrabajos Is Nothing
        Me.RefreshArbolTrabajos()
        Me.BloqueosNavegando()
        Me.ActiveExecuteActions()
        Me.TabTrabajos_Click(Me.TabTrabajos, EventArgs.Empty)
    End Sub

    ''' <summary>The screen lists rental contracts only (TipoMnto of a rental).</summary>
    Private Sub MntoAlquiler_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        e.Filter.Add(New NumberFilterItem("TipoMnto", CInt(TipoMnto.Alquiler)))
    End Sub

    Private Sub TabAlquiler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabAlquiler.Click
        ' The work orders' tab shows the tree and the tab chosen in it as they are now.
        If Not IsNothing(Me.TabAlquiler.SelectedTab) AndAlso Me.TabAlquiler.SelectedTab.Key = "Ordenes" AndAlso Not IsNothing(Me.CurrentRow) Then
            Me.RefreshArbolTrabajos()
            Me.TabTrabajos_Click(Me.TabTrabajos, e)
        End If
        Me.BloqueosNavegando()
    End Sub

#End Region

#Region " Ver por orden de servicio o por alquiler "

    ''' <summary>
    ''' Each tab's "Por O. Servicio"/"Por Alquiler" choice: the tab's work order panel shows only by
    ''' work order, the other tabs take the same choice (CheckedAll) and the tab's grid is filtered
    ''' again.
    ''' </summary>
    Private Sub VerPorTrabajoChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtMaterialOServicio.CheckedChanged, rbtMaterialAlquiler.CheckedChanged, _
            rbtIncidenciasOServicio.CheckedChanged, rbtIncidenciasAlquiler.CheckedChanged, rbtHitosOServicio.CheckedChanged, rbtHitosAlquiler.CheckedChanged, _
            rbtOperariosOServicio.CheckedChanged, rbtOperariosAlquiler.CheckedChanged
        Me.pnlVerArticulos.Visible = Me.rbtMaterialOServicio.Checked
        Me.pnlVerIncidencias.Visible = Me.rbtIncidenciasOServicio.Checked
        Me.pnlVerHitos.Visible = Me.rbtHitosOServicio.Checked
        Me.pnlVerOperarios.Visible = Me.rbtOperariosOServicio.Checked
        If Not IsNothing(CurrentData) AndAlso Not Me.blnChecked AndAlso CType(sender, System.Windows.Forms.RadioButton).Checked Then
            CheckedAll()
            TabTrabajos_Click(Me.TabTrabajos, New EventArgs)
        End If
    End Sub

#End Region

#Region " Material "

    ''' <summary>A new material line belongs to the work order shown, in the contract's warehouse.</summary>
    Private Sub GridMaterial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterial.GotFocus
        If IsNothing(Me.CurrentRow) Then Exit Sub
        SetDefault(Me.GridMaterial, "IDObra", Me.CurrentRow("IDObra"))
        If Not drTrabajos Is Nothing Then
            SetDefault(Me.GridMaterial, "IDTrabajo", drTrabajos("IDTrabajo"))
            SetDefault(Me.GridMaterial, "CodTrabajo", drTrabajos("CodTrabajo"))
        End If
        SetDefault(Me.GridMaterial, "IDAlmacen", Me.CurrentRow("IDAlmacen"))
        SetDefault(Me.GridMaterial, "Estado", CInt(enumomEstado.EnProceso))
        SetDefault(Me.GridMaterial, "Facturable", True)
        SetDefault(Me.GridMaterial, "TipoFacturacion", CInt(enumomATipoFacturacionAlquiler.PorPeriodos))
        SetDefault(Me.GridMaterial, "QPrev", 1)
    End Sub

    Private Sub SetDefault(ByVal grid As Grid, ByVal strColumna As String, ByVal valor As Object)
        If Not grid.Columns(strColumna) Is Nothing Then grid.Columns(strColumna).DefaultValue = valor
    End Sub

    ''' <summary>
    ''' A material line needs a work order of the contract (the one shown, when the line has none)
    ''' and a material.
    ''' </summary>
    Private Sub GridMaterial_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMaterial.AddingRecord
        With Me.GridMaterial
            If Length(.Value("IDTrabajo")) = 0 AndAlso Not drTrabajos Is Nothing Then
                .Value("IDTrabajo") = drTrabajos("IDTrabajo")
                .Value("CodTrabajo") = drTrabajos("CodTrabajo")
            End If
            If Length(.Value("IDTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Seleccione una Orden de Servicio para el Material.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.Value("IDMaterial")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Material es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.Value("IDObra")) = 0 Then
                .Value("IDObra") = Me.CurrentRow("IDObra")
            End If
        End With
    End Sub

    ''' <summary>
    ''' The searches of a material line: its work order among the contract's, its warehouse among the
    ''' deposit warehouses (as the contract's).
    ''' </summary>
    Private Sub GridMaterial_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridMaterial.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CodTrabajo", "IDTrabajo"
                e.Filter.Add(New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))
            Case "IDAlmacen"
                e.Filter.Add(New BooleanFilterItem("Deposito", True))
        End Select
    End Sub

    ''' <summary>A line no longer in process (returned or billed) shows greyed.</summary>
    Private Sub GridMaterial_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMaterial.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record AndAlso Length(e.Row.Cells("Estado").Value) > 0 Then
            If CInt(e.Row.Cells("Estado").Value) <> CInt(enumomEstado.EnProceso) Then
                Dim st As New Janus.Windows.GridEX.GridEXFormatStyle
                st.ForeColor = Color.Gray
                e.Row.RowStyle = st
            End If
        End If
    End Sub

    ''' <summary>"Filtrar por material": the material search is offered and narrows the lines shown.</summary>
    Private Sub chkFiltrarPorMaterial_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFiltrarPorMaterial.CheckedChanged
        Me.AdvMaterial.Enabled = Me.chkFiltrarPorMaterial.Checked
        If Not Me.chkFiltrarPorMaterial.Checked Then Me.AdvMaterial.Text = String.Empty
        If Not IsNothing(CurrentData) Then Me.FiltrarGridMaterial()
    End Sub

    Private Sub AdvMaterial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvMaterial.LostFocus
        If Not IsNothing(CurrentData) Then Me.FiltrarGridMaterial()
    End Sub

    ''' <summary>The material search offers the materials the contract's lines hold.</summary>
    Private Sub AdvMaterial_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvMaterial.SetPredefinedFilter
        Dim lst As New List(Of Object)
        Dim dt As DataTable = TablaDe(Me.GridMaterial)
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("IDMaterial")) > 0 AndAlso Not lst.Contains(dr("IDMaterial")) Then lst.Add(dr("IDMaterial"))
            Next
        End If
        If lst.Count > 0 Then
            e.Filter.Add(New InListFilterItem("IDArticulo", lst.ToArray, FilterType.String))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Function TablaDe(ByVal grid As Grid) As DataTable
        If TypeOf grid.DataSource Is DataView Then Return CType(grid.DataSource, DataView).Table
        Return TryCast(grid.DataSource, DataTable)
    End Function

    ''' <summary>The material lines of the work order (or the contract), of the material chosen when filtering by it.</summary>
    Private Sub FiltrarGridMaterial()
        Me.FiltrarGridTrabajo(Me.GridMaterial, Me.rbtMaterialOServicio.Checked)
        If Me.chkFiltrarPorMaterial.Checked AndAlso Length(Me.AdvMaterial.Text) > 0 AndAlso TypeOf Me.GridMaterial.DataSource Is DataView Then
            Dim dv As DataView = CType(Me.GridMaterial.DataSource, DataView)
            Dim f As New Filter
            f.Add(New StringFilterItem("IDMaterial", Me.AdvMaterial.Text))
            dv.RowFilter = If(Length(dv.RowFilter) > 0, "(" & dv.RowFilter & ") AND ", String.Empty) & f.Compose(New AdoFilterComposer)
        End If
    End Sub

#End Region

#Region " Incidencias, hitos, personal y representantes "

    Private Function ContratoCerrado() As Boolean
        Return Length(Me.cbxEstado.Value) > 0 AndAlso CInt(Me.cbxEstado.Value) = CInt(enumocEstado.Cerrado)
    End Function

    ''' <summary>The work order searches of the detail grids offer the contract's work orders.</summary>
    Private Sub DetalleTrabajo_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridIncidencias.AdvSearchSetPredefinedFilter, _
            GridVencimientos.AdvSearchSetPredefinedFilter, GridOperariosOrdenServicio.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CodTrabajo", "IDTrabajo"
                e.Filter.Add(New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))
        End Select
    End Sub

    ''' <summary>A new line of a detail grid belongs to the contract and to the work order shown.</summary>
    Private Sub DetalleTrabajo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridIncidencias.GotFocus, GridOperariosOrdenServicio.GotFocus, GridVencimientos.GotFocus
        If IsNothing(Me.CurrentRow) Then Exit Sub
        Dim grid As Grid = CType(sender, Grid)
        SetDefault(grid, "IDObra", Me.CurrentRow("IDObra"))
        If Not drTrabajos Is Nothing Then
            SetDefault(grid, "IDTrabajo", drTrabajos("IDTrabajo"))
            SetDefault(grid, "CodTrabajo", drTrabajos("CodTrabajo"))
        End If
        If grid Is Me.GridIncidencias Then
            SetDefault(grid, "FechaIncidencia", Date.Today)
            SetDefault(grid, "AfectaFactura", 0)
        ElseIf grid Is Me.GridVencimientos Then
            SetDefault(grid, "FechaVencimiento", Date.Today)
            SetDefault(grid, "IDCliente", Me.CurrentRow("IDCliente"))
            SetDefault(grid, "IDMoneda", Me.CurrentRow("IDMoneda"))
            SetDefault(grid, "CambioA", Me.CurrentRow("CambioA"))
            SetDefault(grid, "CambioB", Me.CurrentRow("CambioB"))
            SetDefault(grid, "IDFormaPago", Me.CurrentRow("IDFormaPago"))
            SetDefault(grid, "IDCondicionPago", Me.CurrentRow("IDCondicionPago"))
        ElseIf grid Is Me.GridOperariosOrdenServicio Then
            SetDefault(grid, "HorasPrev", 0)
        End If
    End Sub

    ''' <summary>A line of a detail grid needs its work order (the one shown, when it has none).</summary>
    Private Sub DetalleTrabajo_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridOperariosOrdenServicio.AddingRecord, GridVencimientos.AddingRecord
        Dim grid As Grid = CType(sender, Grid)
        If Length(grid.Value("IDTrabajo")) = 0 AndAlso Not drTrabajos Is Nothing Then grid.Value("IDTrabajo") = drTrabajos("IDTrabajo")
        If Length(grid.Value("IDObra")) = 0 Then grid.Value("IDObra") = Me.CurrentRow("IDObra")
        If Length(grid.Value("IDTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Seleccione una Orden de Servicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A closed contract's lines can't be changed; nor can a billed milestone.</summary>
    Private Sub DetalleTrabajo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridIncidencias.EditingCell, GridOperariosOrdenServicio.EditingCell, _
            GridRepresentantes.EditingCell, GridVencimientos.EditingCell
        Dim grid As Grid = CType(sender, Grid)
        If Me.ContratoCerrado() Then
            e.Cancel = True
        ElseIf grid Is Me.GridVencimientos AndAlso (CBool(Nz(grid.Value("Facturado"), False)) OrElse Length(grid.Value("IDFactura")) > 0) Then
            e.Cancel = True
        ElseIf e.Column.Key = "CodTrabajo" AndAlso Length(grid.Value("IDTrabajo")) > 0 AndAlso Not grid Is Me.GridRepresentantes Then
            ' A line keeps the work order it was entered for.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>An incident's text opens in the text window (read-only on a closed contract).</summary>
    Private Sub GridIncidencias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridIncidencias.Click
        With Me.GridIncidencias
            If .Row = -1 Then Exit Sub
            If .HitTest <> Janus.Windows.GridEX.GridArea.Cell Then Exit Sub
            Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
            If Not col Is Nothing AndAlso col.Key = "Texto" Then
                Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                frm.Texto = .Value("Texto") & String.Empty
                frm.SoloLectura = Me.ContratoCerrado()
                frm.ShowDialog()
                If Not String.Equals(.Value("Texto") & String.Empty, frm.Texto & String.Empty, System.StringComparison.Ordinal) Then .SetValue("Texto", frm.Texto)
                frm.Dispose()
            End If
        End With
    End Sub

    ''' <summary>The operator line clicked shows its work order in the tree and the card.</summary>
    Private Sub GridOperariosOrdenServicio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOperariosOrdenServicio.Click
        With Me.GridOperariosOrdenServicio
            If .Row = -1 OrElse Length(.Value("IDTrabajo")) = 0 Then Exit Sub
            If Not Me.rbtOperariosOServicio.Checked Then Me.SeleccionarNodoTrabajo(CInt(.Value("IDTrabajo")))
        End With
    End Sub

    ''' <summary>A billed milestone shows in blue.</summary>
    Private Sub GridVencimientos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridVencimientos.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record AndAlso Length(e.Row.Cells("IDFactura").Value) > 0 Then
            Dim st As New Janus.Windows.GridEX.GridEXFormatStyle
            st.ForeColor = Color.DarkBlue
            e.Row.RowStyle = st
        End If
    End Sub

    ''' <summary>The milestone's invoice button opens the invoice; its description button, the text.</summary>
    Private Sub GridVencimientos_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridVencimientos.ColumnButtonClick
        Select Case e.Column.Key
            Case "IDFactura"
                Me.AccionAbrirFacturaVenta()
            Case "DescVencimiento"
                With New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                    .Texto = Me.GridVencimientos.Value("DescVencimiento") & String.Empty
                    .SoloLectura = True
                    .ShowDialog()
                End With
        End Select
    End Sub

    ''' <summary>A new representative line is the contract's, by default a general commission.</summary>
    Private Sub GridRepresentantes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRepresentantes.GotFocus
        If IsNothing(Me.CurrentRow) Then Exit Sub
        SetDefault(Me.GridRepresentantes, "IDObra", Me.CurrentRow("IDObra"))
        SetDefault(Me.GridRepresentantes, "Tipo", 0)
        SetDefault(Me.GridRepresentantes, "Comision", 0)
    End Sub

    Private Sub GridRepresentantes_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridRepresentantes.AddingRecord
        With Me.GridRepresentantes
            If Length(.Value("IDObra")) = 0 Then .Value("IDObra") = Me.CurrentRow("IDObra")
            If Length(.Value("IDRepresentante")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Representante es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub

    ''' <summary>The family search of a representative line is narrowed to the line's type.</summary>
    Private Sub GridRepresentantes_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridRepresentantes.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDFamilia", "IDSubFamilia"
                If Length(Me.GridRepresentantes.Value("IDTipo")) > 0 Then e.Filter.Add(New StringFilterItem("IDTipo", Me.GridRepresentantes.Value("IDTipo")))
                If e.Key = "IDSubFamilia" AndAlso Length(Me.GridRepresentantes.Value("IDFamilia")) > 0 Then e.Filter.Add(New StringFilterItem("IDFamilia", Me.GridRepresentantes.Value("IDFamilia")))
        End Select
    End Sub

#End Region

#Region " Ficha de la orden de servicio "

    ''' <summary>The contacts offered are the contract's.</summary>
    Private Sub AdvPersonaContacto_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvPersonaContacto.SetPredefinedFilter
        e.Filter.Add(New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))
    End Sub

    Private Sub cbxCentroGestionTrabajo_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cbxCentroGestionTrabajo.Validated
        ' As the contract's centre: set only when the work order is already Modified and a centre is chosen.
        mblnCentroGestionTrabajo = False
        If Not drTrabajos Is Nothing AndAlso drTrabajos.RowState = DataRowState.Modified AndAlso Length(Me.cbxCentroGestionTrabajo.Value) > 0 Then
            mblnCentroGestionTrabajo = True
        End If
    End Sub

    ''' <summary>A work order is not finished while it has material out (in process).</summary>
    Private Sub cbxEstadoTrabajo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxEstadoTrabajo.Validating
        If drTrabajos Is Nothing OrElse Length(Me.cbxEstadoTrabajo.Value) = 0 Then Exit Sub
        If CInt(Me.cbxEstadoTrabajo.Value) = CInt(enumotEstado.otEstadoTerminado) AndAlso Me.MaterialEnProceso(CInt(drTrabajos("IDTrabajo"))) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("La Orden de Servicio tiene Material en proceso. No se puede terminar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>True when the work order IDTrabajo has a material line in process (material out).</summary>
    Private Function MaterialEnProceso(ByVal IDTrabajo As Integer) As Boolean
        Dim dt As DataTable = TablaDe(Me.GridMaterial)
        If dt Is Nothing Then Return False
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("IDTrabajo")) > 0 AndAlso CInt(dr("IDTrabajo")) = IDTrabajo _
               AndAlso CInt(Nz(dr("Estado"), 0)) = CInt(enumomEstado.EnProceso) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The rental billing type applies only to a work order billed by its material, and the amount
    ''' only to one billed by its due dates.
    ''' </summary>
    Private Sub cbxTipoFacturacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTipoFacturacion.ValueChanged
        Dim intTipo As Integer = CInt(Nz(Me.cbxTipoFacturacion.Value, 0))
        Me.cbxTipoFactAlquiler.Enabled = (intTipo = CInt(enumotTipoFacturacion.TipoMaterial))
        Me.txtImporte.Enabled = (intTipo = CInt(enumotTipoFacturacion.otfPorVencimientos))
    End Sub

    ''' <summary>The work order's report (LODS) of the screen's reports, through the report stand-in.</summary>
    Private Sub cmbPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrint.Click
        If drTrabajos Is Nothing Then Exit Sub
        For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.Print.Commands
            If TypeOf cmd.Tag Is ReportInfo AndAlso CType(cmd.Tag, ReportInfo).Alias = "LODS" Then
                cmd.PerformClick()
                Exit Sub
            End If
        Next
        ExpertisApp.GenerateMessage("No se ha definido el informe de la Orden de Servicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>The customer's CRM activities (of the contract's company) to take one into the work order.</summary>
    Private Sub cmbSearchActividad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearchActividad.Click
        If drTrabajos Is Nothing Then Exit Sub
        Me.advEmpresaActividad.Open()
    End Sub

    Private Sub advEmpresaActividad_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advEmpresaActividad.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDEmpresa", Me.CurrentRow("IDEmpresa") & String.Empty))
    End Sub

    Private Sub advEmpresaActividad_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advEmpresaActividad.SelectionChanged
        If drTrabajos Is Nothing OrElse e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = e.Selected.Rows(0)
        drTrabajos("IDActividad") = dr("IDActividad")
        drTrabajos("IDTipoActividad") = dr("IDTipoActividad")
        drTrabajos("FechaActividad") = dr("Fecha")
        drTrabajos("HoraActividad") = dr("Hora")
        drTrabajos("TextoActividad") = dr("Texto")
        Me.txtTipoActividad.Text = dr("IDTipoActividad") & String.Empty
        Me.GetDatosTrabajo(drTrabajos)
    End Sub

    ''' <summary>The customer's addresses, to take one as the contract's shipping address.</summary>
    Private Sub cmbSearchIDDireccion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearchIDDireccion.Click
        If Length(Me.CurrentRow("IDCliente")) = 0 Then Exit Sub
        Me.advClienteDireccion.Open()
    End Sub

    Private Sub advClienteDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advClienteDireccion.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", Me.CurrentRow("IDCliente") & String.Empty))
    End Sub

    Private Sub advClienteDireccion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advClienteDireccion.SelectionChanged
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = e.Selected.Rows(0)
        Me.CurrentRow("IDDireccion") = dr("IDDireccion")
        For Each strCampo As String In New String() {"Direccion", "CodPostal", "Poblacion", "Provincia"}
            If Me.CurrentRow.Table.Columns.Contains(strCampo) AndAlso dr.Table.Columns.Contains(strCampo) Then Me.CurrentRow(strCampo) = dr(strCampo)
        Next
    End Sub

    ''' <summary>The customer's sales order of the work order (its customer order number).</summary>
    Private Sub cmbVerPedidoCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVerPedidoCliente.Click
        If drTrabajos Is Nothing OrElse Length(drTrabajos("NumeroPedido")) = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New StringFilterItem("PedidoCliente", drTrabajos("NumeroPedido")))
        f.Add(New StringFilterItem("IDCliente", Me.CurrentRow("IDCliente") & String.Empty))
        ExpertisApp.OpenForm("MPED", f)
    End Sub

    ''' <summary>The contact's text of the work order, in the text window.</summary>
    Private Sub cmbVerTextoContacto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVerTextoContacto.Click
        If drTrabajos Is Nothing Then Exit Sub
        Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
        frm.Texto = drTrabajos("TextoContacto") & String.Empty
        frm.SoloLectura = Me.ContratoCerrado()
        frm.ShowDialog()
        If Not String.Equals(drTrabajos("TextoContacto") & String.Empty, frm.Texto & String.Empty, System.StringComparison.Ordinal) Then
            drTrabajos("TextoContacto") = frm.Texto
            Me.txtTextoContacto.Text = frm.Texto
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The contract's work orders whose deposit is compulsory and not yet posted
    ''' (frmOrdenesSinContabilizar).
    ''' </summary>
    Private Sub CmdMasiva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdMasiva.Click
        If dtTrabajos Is Nothing Then Exit Sub
        Dim dt As DataTable = dtTrabajos.Copy
        If Not dt.Columns.Contains("FianzaObligatoria") Then
            dt.Columns.Add("FianzaObligatoria", GetType(Boolean))
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then dr("FianzaObligatoria") = Nz(Me.CurrentRow("FianzaObligatoria"), False)
            Next
        End If
        With New frmOrdenesSinContabilizar
            .AbrirOrdenesSinContabilizar(dt)
        End With
    End Sub

#End Region

#Region " Menú de las órdenes "

    ''' <summary>
    ''' A new work order of the contract (its code the next number), shown in the tree and the card;
    ''' it is saved with the contract.
    ''' </summary>
    Private Sub MnuNuevaOrden_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuNuevaOrden.Click
        If IsNothing(Me.CurrentRow) OrElse dtTrabajos Is Nothing OrElse Me.ContratoCerrado() Then Exit Sub
        Dim dtNew As DataTable = New Cyrinex.Expertis.Business.Obra.ObraTrabajo().AddNewForm()
        Dim dr As DataRow = dtTrabajos.NewRow
        For Each dc As DataColumn In dtNew.Columns
            If dtTrabajos.Columns.Contains(dc.ColumnName) AndAlso Not dtTrabajos.Columns(dc.ColumnName).ReadOnly Then dr(dc.ColumnName) = dtNew.Rows(0)(dc)
        Next
        Dim intNum As Integer = 0
        For Each drT As DataRow In dtTrabajos.Rows
            If drT.RowState <> DataRowState.Deleted AndAlso IsNumeric(drT("CodTrabajo")) Then intNum = Math.Max(intNum, CInt(drT("CodTrabajo")))
        Next
        dr("IDObra") = Me.CurrentRow("IDObra")
        dr("CodTrabajo") = CStr(intNum + 1)
        dr("Estado") = CInt(enumotEstado.otPendiente)
        dr("Nivel") = 0
        dr("Secuencia") = intNum + 1
        dr("FechaOrden") = Date.Today
        dr("FechaInicio") = Nz(Me.CurrentRow("FechaInicio"), Date.Today)
        dr("IDCliente") = Me.CurrentRow("IDCliente")
        dr("TipoFacturacion") = CInt(enumotTipoFacturacion.TipoMaterial)
        dr("Facturable") = True
        dtTrabajos.Rows.Add(dr)
        Me.intTrabajoActual = CInt(dr("IDTrabajo"))
        Me.drTrabajos = dr
        Me.GetDatosTrabajo(dr)
        Me.pnlFichaTrabajo.Enabled = True
        Me.RefreshArbolTrabajos()
        Me.RecordsState = RecordsState.Modified
    End Sub

    ''' <summary>Deletes the work order shown (after asking); the deletion is saved with the contract.</summary>
    Private Sub MnuDeleteOrden_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuDeleteOrden.Click
        If drTrabajos Is Nothing OrElse Me.ContratoCerrado() Then Exit Sub
        If Me.MaterialEnProceso(CInt(drTrabajos("IDTrabajo"))) Then
            ExpertisApp.GenerateMessage("La Orden de Servicio tiene Material en proceso. No se puede borrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If ExpertisApp.GenerateMessage("¿Desea borrar la Orden de Servicio | ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, drTrabajos("CodTrabajo") & String.Empty) = DialogResult.Yes Then
            drTrabajos.Delete()
            drTrabajos = Nothing
            Me.intTrabajoActual = 0
            Me.pnlFichaTrabajo.Enabled = False
            Me.RefreshArbolTrabajos()
            Me.RecordsState = RecordsState.Modified
        End If
    End Sub

    Private Sub mnuRetornoAvisos_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRetornoAvisos.Click
        Me.AccionAbrirAvisosRetorno()
    End Sub

    Private Sub mnuRetornoMaterial_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRetornoMaterial.Click
        Me.AccionRetornosMaterial()
    End Sub

    Private Sub mnuPrefacturacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuPrefacturacion.Click
        Me.AccionPreFacturacion()
    End Sub

    Private Sub mnuFacturacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuFacturacion.Click
        Me.AccionFacturacion()
    End Sub

    ''' <summary>Posts the deposit typed in the card for the work order shown (FianzaAlquiler.ADDFianza).</summary>
    Private Sub mnuADDFianza_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuADDFianza.Click
        If drTrabajos Is Nothing Then Exit Sub
        Dim dblFianza As Double = CDbl(Nz(Me.txtFianza.Value, 0))
        If dblFianza <= 0 Then
            ExpertisApp.GenerateMessage("Indique el importe de la Fianza.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Obra.ObraTrabajo().SelOnPrimaryKey(drTrabajos("IDTrabajo"))
        Dim datos As New Cyrinex.Expertis.Business.Obra.FianzaAlquiler.dataADDFianza(dt, dblFianza, Date.Today)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.FianzaAlquiler.dataADDFianza)(AddressOf Cyrinex.Expertis.Business.Obra.FianzaAlquiler.ADDFianza, datos)
        Me.blnVerTrabajo = True
        Me.RefreshAlquiler()
    End Sub

    ''' <summary>Reverses the posted deposit of the work order shown (FianzaAlquiler.DeleteFianza).</summary>
    Private Sub mnuDeleteFianza_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDeleteFianza.Click
        If drTrabajos Is Nothing Then Exit Sub
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Obra.ObraTrabajo().SelOnPrimaryKey(drTrabajos("IDTrabajo"))
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Cyrinex.Expertis.Business.Obra.FianzaAlquiler.DeleteFianza, dt)
        Me.blnVerTrabajo = True
        Me.RefreshAlquiler()
    End Sub

#End Region

End Class
