''' <summary>
''' The projects screen's grid and box events: the planned and control lines' rules (a line belongs
''' to a work of the project; increments, billable and quantities as the centres' planned grid has
''' them), the works grid's totals and lookups, the lines' actions shown on a right click, the
''' milestones', certifications', measurements', tasks' and workers' lines, the parent project and
''' the work's real progress.
''' </summary>
Partial Public Class MntoObras

#Region " Previstos "

    ''' <summary>A planned line needs its work; an increment line is refused when the work already has that increment.</summary>
    Protected Overridable Sub PrevistoAddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMaterialPrev.AddingRecord, GridMODPrev.AddingRecord, GridGastosPrev.AddingRecord, GridVariosPrev.AddingRecord
        Dim g As Grid = DirectCast(sender, Grid)
        If Length(g.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf (g Is GridMaterialPrev OrElse g Is GridMODPrev) AndAlso CBool(Nz(g.Value("TipoIncremento"), False)) Then
            e.Cancel = ValidaADDIncrementos(g)
        End If
    End Sub

    Protected Overridable Sub PrevistoUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMaterialPrev.UpdatingRecord, GridMODPrev.UpdatingRecord, GridGastosPrev.UpdatingRecord, GridVariosPrev.UpdatingRecord
        Dim g As Grid = DirectCast(sender, Grid)
        If g.RowCount > 0 AndAlso Length(g.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A planned line's work is a know-how or work line of the project; its accounts are of the current year.</summary>
    Protected Overridable Sub PrevistoAdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridMaterialPrev.AdvSearchSetPredefinedFilter, GridGastosPrev.AdvSearchSetPredefinedFilter, GridVariosPrev.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CodTrabajo"
                e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"), FilterType.Numeric)
                Dim fldr As New Filter(FilterUnionOperator.Or)
                fldr.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.know_how, FilterType.Numeric)
                fldr.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Trabajos, FilterType.Numeric)
                e.Filter.Add(fldr)
            Case "CCVenta", "CCCompra"
                e.Filter.Add("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual, FilterType.String)
        End Select
    End Sub

    ''' <summary>The line's milestones, or the increment's type search on an increment line.</summary>
    Protected Overridable Sub PrevistoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialPrev.Click, GridMODPrev.Click, GridGastosPrev.Click, GridVariosPrev.Click
        Dim g As Grid = DirectCast(sender, Grid)
        If g.Row = -1 Then Exit Sub
        Select Case g.HitTest()
            Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.RecordRow
                Dim Col As Janus.Windows.GridEX.GridEXColumn = g.ColumnFromPoint()
                If IsNothing(Col) Then Exit Sub
                Select Case Col.Key
                    Case "Vencimiento"
                        CargarFormVencimientos()
                    Case "IDTrabajoIncremento"
                        If CBool(Nz(g.Value("TipoIncremento"), False)) Then OpenSearchTipoIncremento()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' As the centres' planned grid: an increment line edits only its sequence and increment; the
    ''' increment type is chosen on a new line; billable needs the project's customer and a
    ''' closed-price work; a saved line keeps its work; the quantity is typed only on a manual line.
    ''' </summary>
    Protected Overridable Sub PrevistoEditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMaterialPrev.EditingCell, GridGastosPrev.EditingCell, GridVariosPrev.EditingCell
        Dim g As Grid = DirectCast(sender, Grid)
        If CBool(Nz(g.Value("TipoIncremento"), False)) Then
            If e.Column.Key <> "Secuencia" And e.Column.Key <> "IDTrabajoIncremento" Then
                e.Cancel = True
                g.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
            Exit Sub
        End If
        Select Case e.Column.Key
            Case "TipoIncremento"
                If g.Row <> -1 Then e.Cancel = True
            Case "Facturable"
                If Length(CurrentRow("IDCliente")) = 0 OrElse Length(g.Value("IDTrabajo")) = 0 Then
                    e.Cancel = True
                ElseIf ValidarTipoFacturacionTrabajo(CInt(g.Value("IDTrabajo")), enumotTipoFacturacion.Precio_cerrado) Then
                    g.Columns("Facturable").EditType = Janus.Windows.GridEX.EditType.CheckBox
                Else
                    e.Cancel = True
                End If
            Case "CodTrabajo"
                If g.Row <> -1 AndAlso Length(g.Value("CodTrabajo")) > 0 Then
                    e.Cancel = True
                    g.Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    g.Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                End If
            Case "QPrev"
                If Not CBool(Nz(g.Value("Manual"), False)) Then e.Cancel = True
        End Select
    End Sub

    ''' <summary>A new planned line's defaults, as the centres' planned grid sets them (labour also takes the hour type).</summary>
    Protected Overridable Sub PrevistoGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODPrev.GotFocus, GridGastosPrev.GotFocus, GridVariosPrev.GotFocus
        Dim g As Grid = DirectCast(sender, Grid)
        With g
            .Columns("IDObra").DefaultValue = CurrentRow("IDObra")
            .Columns("EstadoFactura").DefaultValue = 0
            .Columns("Estado").DefaultValue = 0
            .Columns("Facturable").DefaultValue = False
            .Columns("Manual").DefaultValue = False
            If g Is GridMODPrev Then
                .Columns("IDHora").DefaultValue = mstrIDHora
                .Columns("DesHora").DefaultValue = mstrDescHora
            End If
            If rbtPorNivelPrev.Checked AndAlso Not IsNothing(drTrabajos) AndAlso _
              (Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.know_how Or Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Trabajos) Then
                If Length(drTrabajos("IDTrabajo")) > 0 Then .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                If Length(drTrabajos("CodTrabajo")) > 0 Then .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If Length(drTrabajos("QPrev")) > 0 Then .Columns("QPrevTrabajo").DefaultValue = drTrabajos("QPrev")
                If Length(drTrabajos("Facturable")) > 0 AndAlso Nz(drTrabajos("TipoFacturacion"), -1) = enumotTipoFacturacion.Precio_cerrado Then
                    .Columns("Facturable").DefaultValue = drTrabajos("Facturable")
                End If
            Else
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
                .Columns("QPrevTrabajo").DefaultValue = DBNull.Value
            End If
            .Columns("TipoIncremento").DefaultValue = enumSiNo.No
        End With
    End Sub

    ''' <summary>An increment line shows only its identifying cells and its sale amount, as the labour grid's.</summary>
    Protected Overridable Sub GridMaterialPrev_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMaterialPrev.FormattingRow
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record OrElse Not CBool(Nz(e.Row.Cells("TipoIncremento").Value, False)) Then Exit Sub
        e.Row.RowStyle = GridMaterialPrev.FormatStyles.Item("IncrementoFormatStyle")
        e.Row.Cells("IDTrabajoIncremento").ImageIndex = 0
        For Each oColumn As DataColumn In ndMateriales.Data.Columns
            Select Case oColumn.ColumnName
                Case "Secuencia", "CodTrabajo", "DescMaterial", "TipoIncremento", "IDTrabajoIncremento", "ImpPrevMatVentaA"
                Case Else
                    If e.Row.Table.Columns.Contains(oColumn.ColumnName) Then e.Row.Cells(oColumn.ColumnName).Text = String.Empty
            End Select
        Next
    End Sub

#End Region

#Region " Control "

    ''' <summary>A control line is booked against a work of the project.</summary>
    Protected Overridable Sub ControlAddingUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMaterialControl.AddingRecord, GridMaterialControl.UpdatingRecord, GridMODControl.UpdatingRecord, GridCentroControl.AddingRecord, GridCentroControl.UpdatingRecord, GridGastosControl.AddingRecord, GridGastosControl.UpdatingRecord, GridVariosControl.AddingRecord, GridVariosControl.UpdatingRecord
        Dim g As Grid = DirectCast(sender, Grid)
        If Length(g.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A control line's work is a work of the project.</summary>
    Protected Overridable Sub ControlAdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridMaterialControl.AdvSearchSetPredefinedFilter, GridMODControl.AdvSearchSetPredefinedFilter, GridCentroControl.AdvSearchSetPredefinedFilter, GridGastosControl.AdvSearchSetPredefinedFilter, GridVariosControl.AdvSearchSetPredefinedFilter
        If e.Key = "CodTrabajo" Then e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"), FilterType.Numeric)
    End Sub

    ''' <summary>A new control line belongs to the project, not billable; labour takes the hour type.</summary>
    Protected Overridable Sub ControlGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialControl.GotFocus, GridMODControl.GotFocus, GridCentroControl.GotFocus, GridGastosControl.GotFocus, GridVariosControl.GotFocus
        Dim g As Grid = DirectCast(sender, Grid)
        g.Columns("IDObra").DefaultValue = CurrentRow("IDObra")
        g.Columns("Facturable").DefaultValue = False
        If g Is GridMODControl Then
            g.Columns("IDHora").DefaultValue = mstrIDHora
            g.Columns("DesHora").DefaultValue = mstrDescHora
        End If
    End Sub

    ''' <summary>A saved control line keeps its work.</summary>
    Protected Overridable Sub ControlEditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMaterialControl.EditingCell, GridMODControl.EditingCell, GridGastosControl.EditingCell, GridVariosControl.EditingCell
        Dim g As Grid = DirectCast(sender, Grid)
        If e.Column.Key = "CodTrabajo" Then
            If g.Row <> -1 AndAlso Length(g.Value("CodTrabajo")) > 0 Then
                e.Cancel = True
                g.Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            Else
                g.Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
            End If
        End If
    End Sub

#End Region

#Region " Acciones visibles con el botón derecho "

    ''' <summary>An action of a grid's menu shown only when the row clicked has the value it opens.</summary>
    Private Sub MostrarAccion(ByVal g As Grid, ByVal accion As String, ByVal columna As String)
        If g.RowCount = 0 Then Exit Sub
        g.UiCommandManager1.Commands(accion).Visible = IIf(Length(g.Value(columna)) > 0, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
    End Sub

    Protected Overridable Sub GridMaterialPrev_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMaterialPrev.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then MostrarAccion(GridMaterialPrev, cnABRIRMATERIAL, "IDMaterial")
    End Sub

    Protected Overridable Sub GridMaterialControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMaterialControl.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        MostrarAccion(GridMaterialControl, cnABRIRMATERIAL, "IDMaterial")
        MostrarAccion(GridMaterialControl, cnABRIRALBARANCOMPRA, "IDAlbaran")
        MostrarAccion(GridMaterialControl, cnABRIRFACTURACOMPRA, "IDFactura")
    End Sub

    Protected Overridable Sub GridMODControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMODControl.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then MostrarAccion(GridMODControl, cnABRIRCATEGORIAS, "IDCategoria")
    End Sub

    Protected Overridable Sub GastosVariosControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridGastosControl.MouseUp, GridVariosControl.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        MostrarAccion(DirectCast(sender, Grid), cnABRIRALBARANCOMPRA, "IDAlbaran")
        MostrarAccion(DirectCast(sender, Grid), cnABRIRFACTURACOMPRA, "IDFactura")
    End Sub

    Protected Overridable Sub GridVencimientos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridVencimientos.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then MostrarAccion(GridVencimientos, cnABRIRFACTURAVENTA, "IDFactura")
    End Sub

    ''' <summary>The works' actions on an asset show only for a work with an asset.</summary>
    Protected Overridable Sub GridTrabajos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridTrabajos.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        MostrarAccion(GridTrabajos, cnABRIRACTIVO, "IDActivo")
        MostrarAccion(GridTrabajos, cnGenerarOT, "IDActivo")
        MostrarAccion(GridTrabajos, cnConsultaOT, "IDActivo")
    End Sub

#End Region

#Region " Trabajos "

    ''' <summary>The works grid's totals after a work is added, changed or deleted.</summary>
    Protected Overridable Sub TotalesTrabajos(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.RecordAdded, GridTrabajos.RecordUpdated, GridTrabajos.RecordsDeleted
        TotalTrabajos()
    End Sub

    ''' <summary>A work's type, subtype and sub-subtype are those of the project's type, each of the level above.</summary>
    Protected Overridable Sub GridTrabajos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridTrabajos.AdvSearchSetPredefinedFilter
        With GridTrabajos
            Select Case e.Key
                Case "IDTipoTrabajo"
                    e.Filter.Add("IdTipoObra", FilterOperator.Equal, AdvIDTipoObra.Text, FilterType.String)
                Case "IDSubTipoTrabajo"
                    e.Filter.Add("IdTipoObra", FilterOperator.Equal, AdvIDTipoObra.Text, FilterType.String)
                    e.Filter.Add("IDTipoTrabajo", FilterOperator.Equal, .Value("IDTipoTrabajo") & String.Empty, FilterType.String)
                Case "SubSubTipoTrabajo"
                    e.Filter.Add("IdTipoObra", FilterOperator.Equal, AdvIDTipoObra.Text, FilterType.String)
                    e.Filter.Add("IDTipoTrabajo", FilterOperator.Equal, .Value("IDTipoTrabajo") & String.Empty, FilterType.String)
                    e.Filter.Add("IDSubTipoTrabajo", FilterOperator.Equal, .Value("IDSubTipoTrabajo") & String.Empty, FilterType.String)
            End Select
        End With
    End Sub

    ''' <summary>The works of a closed project are not edited; a line's type is chosen when it is added.</summary>
    Protected Overridable Sub GridTrabajos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridTrabajos.EditingCell
        If Nz(cbxEstado.Value, -1) = enumocEstado.ocEstadoCerrada Then
            e.Cancel = True
        ElseIf e.Column.Key = "TipoLinea" Then
            e.Cancel = GridTrabajos.Row <> -1
        End If
    End Sub

    ''' <summary>The works grid shows again without the works of the state chosen.</summary>
    Protected Overridable Sub cbxEstadoDistintoDE_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstadoDistintoDE.ValueChanged
        If RecordsState <> RecordsState.Deleting AndAlso Not IsNothing(dtTrabajos) Then RefreshArbolTrabajos()
    End Sub

    ''' <summary>Changing the work's unit cost recalculates its unit sale price and margin through the business rule.</summary>
    Protected Overridable Sub txtImpUnitario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImpUnitario.Validated
        If drTrabajos Is Nothing Then Exit Sub
        Dim oBrTrabajo As BusinessData = New Cyrinex.Expertis.Business.Obra.ObraTrabajoPresup().ApplyBusinessRule("ImpPrevTrabajoA", txtImpUnitario.Value, New BusinessData(drTrabajos))
        txtImpUnitarioVta.Value = oBrTrabajo.Item("ImpPrevTrabajoVentaA")
        txtMargenTrabajoFicha.Value = oBrTrabajo.Item("MargenPrevTrabajo")
    End Sub

#End Region

#Region " Mediciones, operarios y tareas "

    ''' <summary>A measurement, a worker or a task line needs its work.</summary>
    Protected Overridable Sub LineaTrabajoAddingUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMediciones.AddingRecord, GridMediciones.UpdatingRecord, GridOperariosTrabajo.AddingRecord, GridOperariosTrabajo.UpdatingRecord
        Dim g As Grid = DirectCast(sender, Grid)
        If g.RowCount > 0 AndAlso Length(g.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A measurement's, worker's or task's work is a work of the project; a worker is of the trade chosen.</summary>
    Protected Overridable Sub LineaTrabajoAdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles GridMediciones.AdvSearchSetPredefinedFilter, GridOperariosTrabajo.AdvSearchSetPredefinedFilter, GridTareas.AdvSearchSetPredefinedFilter
        Dim g As Grid = DirectCast(sender, Grid)
        Select Case e.Key
            Case "CodTrabajo"
                e.Filter.Add("IDObra", FilterOperator.Equal, CurrentRow("IDObra"), FilterType.Numeric)
            Case "IDOperario"
                If g.RootTable.Columns.Contains("IDOficio") AndAlso Length(g.Value("IDOficio")) > 0 Then e.Filter.Add("IDOficio", FilterOperator.Equal, g.Value("IDOficio"), FilterType.String)
        End Select
    End Sub

    ''' <summary>A saved measurement, worker or task line keeps its work.</summary>
    Protected Overridable Sub LineaTrabajoEditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMediciones.EditingCell, GridOperariosTrabajo.EditingCell, GridTareas.EditingCell
        Dim g As Grid = DirectCast(sender, Grid)
        If e.Column.Key = "CodTrabajo" Then
            If g.Row <> -1 AndAlso Length(g.Value("CodTrabajo")) > 0 Then
                e.Cancel = True
                g.Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            Else
                g.Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
            End If
        End If
    End Sub

    ''' <summary>A new worker line belongs to the project and, by work, to the work chosen.</summary>
    Protected Overridable Sub GridOperariosTrabajo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOperariosTrabajo.GotFocus
        With GridOperariosTrabajo
            .Columns("IDObra").DefaultValue = CurrentRow("IDObra")
            If rbtOperariosTrabajo.Checked AndAlso Not IsNothing(drTrabajos) AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
                .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
            Else
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
            End If
        End With
    End Sub

#End Region

#Region " Hitos, certificaciones, proyecto padre y avance "

    ''' <summary>A work's milestone belongs to a work; a project's milestone to none.</summary>
    Protected Overridable Sub GridVencimientos_AddingUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridVencimientos.AddingRecord, GridVencimientos.UpdatingRecord
        If rbtHitosTrabajo.Checked AndAlso Length(GridVencimientos.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>A billed milestone shows in blue, as the rentals' milestones do.</summary>
    Protected Overridable Sub GridVencimientos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridVencimientos.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record AndAlso Length(e.Row.Cells("IDFactura").Value) > 0 Then
            Dim st As New Janus.Windows.GridEX.GridEXFormatStyle
            st.ForeColor = Color.DarkBlue
            e.Row.RowStyle = st
        End If
    End Sub

    ''' <summary>The certifications searched are the project's.</summary>
    Protected Overridable Sub AdvSearchCertificacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvSearchCertificacion.SetPredefinedFilter
        e.Filter.Add(New NumberFilterItem("IDObra", CurrentRow("IDObra")))
    End Sub

    ''' <summary>The certification chosen is the one listed, with its works' lines.</summary>
    Protected Overridable Sub AdvSearchCertificacion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvSearchCertificacion.SelectionChanged
        Dim dt As DataTable = TryCast(GridCertificacion.DataSource, DataTable)
        If dt Is Nothing OrElse e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
        dt.DefaultView.RowFilter = "IDCertificacion = " & CInt(e.Selected.Rows(0)("IDCertificacion"))
        CargarLineasCertificacion()
    End Sub

    ''' <summary>The project's parent project is shown.</summary>
    Protected Overridable Sub cmbObraPadre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObraPadre.Click
        If Length(CurrentRow("IDObraPadre")) > 0 Then GotoRecord(DataProviderActions.Search, New NumberFilterItem("IDObra", CurrentRow("IDObraPadre")), Nothing)
    End Sub

    ''' <summary>The work's real progress is taken again from its certifications, and the project read again.</summary>
    Protected Overridable Sub mnuActualizarAvanceReal1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuActualizarAvanceReal1.Click
        If drTrabajos Is Nothing OrElse Length(drTrabajos("IDTrabajo")) = 0 Then Exit Sub
        ExpertisApp.ExecuteTask(Of Integer)(AddressOf Cyrinex.Expertis.Business.Obra.AvanceTrabajo.ActualizarAvanceReal, CInt(drTrabajos("IDTrabajo")))
        RequeryData()
    End Sub

#End Region

#Region " Líneas: texto, tarea y trabajo de la línea "

    ''' <summary>
    ''' A line of the project's list (not of one work) selects its work in the works tree, as the
    ''' rentals' workers do; its text cell opens the line's text, as the works grid's does.
    ''' </summary>
    Protected Overridable Sub LineaTrabajoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialControl.Click, GridMediciones.Click, GridOperariosTrabajo.Click, GridTareas.Click
        Dim g As Grid = DirectCast(sender, Grid)
        If g.Row = -1 Then Exit Sub
        Dim col As Janus.Windows.GridEX.GridEXColumn = g.ColumnFromPoint()
        If Not col Is Nothing AndAlso col.Key = "Texto" Then
            EditarTextoLinea(g)
        ElseIf g.RootTable.Columns.Contains("IDTrabajo") AndAlso Length(g.Value("IDTrabajo")) > 0 Then
            Dim blnDeObra As Boolean
            If g Is GridMaterialControl Then blnDeObra = rbtControlObra.Checked
            If g Is GridMediciones Then blnDeObra = rbtPrevObra.Checked
            If g Is GridOperariosTrabajo Then blnDeObra = rbtOperariosObra.Checked
            If g Is GridTareas Then blnDeObra = rbtTareasObra.Checked
            If blnDeObra Then SeleccionarNodoTrabajo(CInt(g.Value("IDTrabajo")))
        End If
    End Sub

    ''' <summary>The labour line's task button opens its task; its text button, the line's text.</summary>
    Protected Overridable Sub GridMODControl_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMODControl.ColumnButtonClick
        Select Case e.Column.Key
            Case "NTarea", "IDTarea"
                ObrasGeneral.AbrirMantenimientoTarea(Nz(GridMODControl.Value("IDTarea"), 0), True, 0, String.Empty, 0, String.Empty, String.Empty)
            Case "Texto"
                EditarTextoLinea(GridMODControl)
        End Select
    End Sub

    ''' <summary>The line's text in the text editor, written back when it changed.</summary>
    Private Sub EditarTextoLinea(ByVal g As Grid)
        Dim fText As New FormularioTexto
        fText.Texto = g.Value("Texto") & String.Empty
        fText.ShowDialog()
        If g.Value("Texto") & String.Empty <> fText.Texto Then g.SetValue("Texto", fText.Texto)
    End Sub

#End Region

#Region " Certificaciones "

    ''' <summary>A new certification belongs to the project.</summary>
    Protected Overridable Sub GridCertificacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCertificacion.GotFocus
        GridCertificacion.Columns("IDObra").DefaultValue = CurrentRow("IDObra")
    End Sub

    ''' <summary>An annulled certification is not edited; a certification's type never is in the grid.</summary>
    Protected Overridable Sub GridCertificacion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCertificacion.EditingCell
        If e.Column.Key = "TipoCertificacion" OrElse (GridCertificacion.Row <> -1 AndAlso Nz(GridCertificacion.Value("Estado"), -1) = enumEstadoCertificacion.Anulada) Then e.Cancel = True
    End Sub

    ''' <summary>A certification is copied once: its copy actions show only while it has no copy.</summary>
    Protected Overridable Sub GridCertificacion_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridCertificacion.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right OrElse GridCertificacion.RowCount = 0 Then Exit Sub
        Dim visible As Janus.Windows.UI.InheritableBoolean = IIf(CBool(Nz(GridCertificacion.Value("CopiaGenerada"), False)), Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)
        GridCertificacion.UiCommandManager1.Commands(cnCOPIARCERTIFICACIONCLIENTE).Visible = visible
        GridCertificacion.UiCommandManager1.Commands(cnCOPIARCERTIFICACIONPRODUCCION).Visible = visible
    End Sub

#End Region

End Class
