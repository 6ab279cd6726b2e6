' The form shows each operator's daily dedication, computed by the presence-control business
' layer, in GrdDedicacion, and the raw clock entries of the selected day in GrdDetalle. On each
' query, QueryExecuting checks the date range and adds filters to the form's own query, whose
' primary grid is GrdDetalle. It then fills GrdDedicacion by hand from GetDedicacionOperario.
' QueryExecuted forces the selection handler, which builds a row filter on the detail view from
' the selected operator and date, switching to shift hours when a shift crosses midnight. Saving
' and recalculating both rerun the query so the summary matches the detail.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.FormActions
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.ControlPresencia
Imports Cyrinex.Expertis.Engine.BE

Public Class CIDedicacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Eventos de formulario"

    ''' <summary>
    ''' Clearing the filter also empties the hour boxes, because QueryExecuting passes any hours
    ''' still entered there to the dedication lookup.
    ''' </summary>
    Private Sub CIDedicacion_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.ClearHoras()
    End Sub

    Private Sub CIDedicacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadFormActions()
        Me.LoadGridActions()
        Me.ClearHoras()
        ' GrdDetalle becomes the grid bound to the form's query and save cycle, while
        ' GrdDedicacion is only ever filled manually in QueryExecuting.
        Me.SetCIPrimaryObject(Me.GrdDetalle, False)
    End Sub

#End Region

#Region "Acciones de formularios"

    Private Sub LoadFormActions()
        Me.FormActions.Add("Exportar a Excel", AddressOf AccionExportarAExcel, ExpertisApp.GetIcon("export1.ico"))
        Me.FormActions.Add("Exportar a Excel información Operario", AddressOf AccionExportarAExcelOperario, _
                           ExpertisApp.GetIcon("export2.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Alta nueva entrada", AddressOf AccionAltaEntradaNueva, ExpertisApp.GetIcon(""))
        Me.AddSeparator()
        Me.FormActions.Add("Recalcular partes dedicación", AddressOf AccionRecalcularDedicacion, ExpertisApp.GetIcon(""))
    End Sub

    Private Sub LoadGridActions()
        ' The grid action acts on the current GrdDedicacion row and opens the operator form
        ' filtered to that operator.
        Me.GrdDedicacion.Actions.Add("Abrir Operario", AddressOf ActionAbrirOperario, ExpertisApp.GetIcon("xPartesTrabajo.ico"))
    End Sub

#End Region

#Region "Limpiar campos"

    ''' <summary>
    ''' Value and Text are both reset, so no old value or leftover text remains; QueryExecuting only
    ''' sends the hours when Value has a nonzero length.
    ''' </summary>
    Private Sub ClearHoras()
        Me.NtbHorasAusencia.Value = Nothing
        Me.NtbHorasAusencia.Text = String.Empty
        Me.NtbHorasTrabajadas.Value = Nothing
        Me.NtbHorasTrabajadas.Text = String.Empty
    End Sub

#End Region

#Region "Acciones de los botones del grid de dedicación"

    Private Sub ActionAbrirOperario()
        ' With no row or an empty operator, nothing is opened.
        If (Length(Me.GrdDedicacion.GetValue("IDOperario")) > 0) Then
            ExpertisApp.OpenForm("MNTOOPER", New StringFilterItem("IDOperario", Me.GrdDedicacion.GetValue("IDOperario")))
        End If
    End Sub

    Private Sub AccionExportarAExcel()
        ' Exports the summary table exactly as bound, and only when it has at least one row.
        If Not Me.GrdDedicacion.DataSource Is Nothing AndAlso Me.GrdDedicacion.RecordCount > 0 Then
            Util.DataTableToExcel(Me.GrdDedicacion.DataSource)
        End If
    End Sub

    ''' <summary>
    ''' Exports the operator's raw clock rows for the exact Desde–Hasta range, not the one-day-wider
    ''' range the query uses. Nothing happens when CheckData fails or the view returns no rows.
    ''' </summary>
    Private Sub AccionExportarAExcelOperario()
        Dim dt As DataTable
        Dim f As Filter
        If CheckData() Then
            f = New Filter
            f.Add("IDOperario", FilterOperator.Equal, Me.advIDOperario.Value, FilterType.String)
            f.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, FilterType.DateTime)
            f.Add("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.DateTime)
            dt = New BE.DataEngine().Filter("vCIControlPresenciaDetalle", f, _
                                            "IDOperario, Fecha, Hora, Entrada, MotivoAusencia, DescMotivoAusencia, Computable", _
                                            "Hora", False, False)
            If (dt.Rows.Count() > 0) Then
                Util.DataTableToExcel(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The operator is checked before the dates, so with both missing only the operator message
    ''' appears. Every failing branch falls off the end and returns the default False.
    ''' </summary>
    Private Function CheckData() As Boolean
        If Length(Me.advIDOperario.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio indicar un operario.")
        ElseIf FechasNulas() Then
            ExpertisApp.GenerateMessage("Es obligatorio indicar el rango de fechas.")
        Else
            Return True
        End If
    End Function

    Private Function FechasNulas() As Boolean
        ' Comparison binds tighter than Not in VB, so each side reads as Length(...) = 0, and the
        ' result is True when either date is empty.
        Return (Not Length(Me.cbxFechaDesde.Value) <> 0 OrElse Not Length(Me.cbxFechaHasta.Value) <> 0)
    End Function

    Private Sub AccionAltaEntradaNueva()
        Dim cForm As New FrmAltaEntrada
        ' Only an OK result shows the confirmation and calls Execute; cancelling the dialog leaves
        ' the form as it was.
        If cForm.ShowDialog = DialogResult.OK Then
            ExpertisApp.GenerateMessage("Se ha generado la entrada introducida.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Execute()
        End If
    End Sub

    Private Sub AccionRecalcularDedicacion()
        Dim msg As String
        Dim d As Business.ControlPresencia.ControlPresencia.DataGetDedicacion

        ' Both dates are required here, but the operator is optional; an empty operator turns this
        ' into a recalculation for all operators.
        If Not Me.FechasNulas() Then
            ' Each '|' in the text is filled in order by the following arguments: the operator and
            ' a line break in the second message, or only the line break in the first.
            msg = ExpertisApp.Traslate(ParseFormatString("Se va a recalcular la dedicación para todos los operarios en el periodo indicado.|¿Desea continuar?", Environment.NewLine))
            If (Length(Me.advIDOperario.Value) <> 0) Then
                msg = ExpertisApp.Traslate(ParseFormatString("Se va a recalcular la dedicación para el Operario '|' en el periodo indicado.|¿Desea continuar?", Me.advIDOperario.Value, Environment.NewLine))
            End If
            If (ExpertisApp.GenerateMessage(msg, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                Try
                    ' The Finally block restores the cursor on both success and failure.
                    Me.Cursor = Cursors.WaitCursor
                    d = New Business.ControlPresencia.ControlPresencia.DataGetDedicacion
                    ' IDOperario is left unset when empty, so the recalculation is not restricted
                    ' to one operator.
                    If (Length(Me.advIDOperario.Value) > 0) Then
                        d.IDOperario = Me.advIDOperario.Value
                    End If
                    d.FechaDesde = Me.cbxFechaDesde.Value
                    d.FechaHasta = Me.cbxFechaHasta.Value
                    ExpertisApp.ExecuteTask(Of Business.ControlPresencia.ControlPresencia.DataGetDedicacion)(AddressOf Business.ControlPresencia.ControlPresencia.RecalcularPartes, d)
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.")
                    ' The query is rerun only after a successful recalculation, so both grids show
                    ' the new figures. On an exception the full exception text is shown instead.
                    Me.ExecuteQuery.InvokeOnClick()
                Catch ex As Exception
                    ExpertisApp.GenerateMessage(ex.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Me.Cursor = Cursors.Default
                End Try
            End If
        Else
            ExpertisApp.GenerateMessage("Es obligatorio indicar el rango de fechas.")
        End If
    End Sub

#End Region

#Region "Filtro del formulario"

    ''' <summary>
    ''' Unlike CheckData, this gives a separate message per missing date and moves focus to that
    ''' box. Failing branches return the default False.
    ''' </summary>
    Private Function CheckFilters() As Boolean
        'COMPROBACIONES NECESARIAS DE QUERYING ACÁ
        If Length(Me.cbxFechaDesde.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio indicar la fecha desde para buscar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cbxFechaDesde.Focus()
        ElseIf Length(Me.cbxFechaHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio indicar la fecha hasta para buscar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cbxFechaHasta.Focus()
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Cancels the query when a date is missing. Otherwise it filters the detail query and binds
    ''' the freshly computed dedication table to GrdDedicacion before the detail rows arrive.
    ''' </summary>
    Private Sub CIDedicacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim d As Business.ControlPresencia.ControlPresencia.DataGetDedicacion
        If Me.CheckFilters() Then
            If Length(Me.advIDOperario.Value) > 0 Then e.Filter.Add("IDOperario", FilterOperator.Equal, Me.advIDOperario.Value)
            ' The detail rows are widened by one day on each side, so entries of shifts that cross
            ' midnight are loaded too. For example, Desde 10 and Hasta 12 load rows dated 9 to 13,
            ' and the selection handler then narrows them per day.
            e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, CDate(Me.cbxFechaDesde.Value).AddDays(-1))
            e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, CDate(Me.cbxFechaHasta.Value).AddDays(1))
            d = New Business.ControlPresencia.ControlPresencia.DataGetDedicacion
            If Length(Me.advIDOperario.Value) > 0 Then d.IDOperario = Me.advIDOperario.Value
            If Length(Me.cbxFechaDesde.Value) > 0 Then d.FechaDesde = Me.cbxFechaDesde.Value
            If Length(Me.cbxFechaHasta.Value) > 0 Then d.FechaHasta = Me.cbxFechaHasta.Value
            ' The hour figures are only passed when the user typed them, so empty boxes leave the
            ' lookup unfiltered by hours.
            If Length(Me.NtbHorasAusencia.Value) > 0 Then d.HorasAusencia = Me.NtbHorasAusencia.Value
            If Length(NtbHorasTrabajadas.Value) > 0 Then d.HorasTrabajadas = Me.NtbHorasTrabajadas.Value
            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Business.ControlPresencia.ControlPresencia.DataGetDedicacion, DataTable)(AddressOf Business.ControlPresencia.ControlPresencia.GetDedicacionOperario, d)

            Me.BindEditEvents(dt)

            Me.GrdDedicacion.DataSource = dt
        Else
            ' Setting Cancel stops the query, so both grids keep their previous contents.
            e.Cancel = True
        End If
    End Sub

    Private Sub CIDedicacion_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' GrdDedicacion has just been replaced, so the detail filter is rebuilt for its current
        ' row, or set to show nothing when it is empty.
        Me.GrdDedicacion_SelectionChanged(sender, New System.EventArgs)
    End Sub

#End Region

#Region "POPULAR DETALLE"

    ''' <summary>
    ''' Rebuilds the detail grid's row filter for the selected operator and day, taking shifts that
    ''' cross midnight into account for that day and the day before.
    ''' </summary>
    Private Sub GrdDedicacion_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdDedicacion.SelectionChanged
        Dim dv As DataView
        Dim f As New Filter
        Dim dtOficialFecha As Business.ControlPresencia.ControlPresencia.DataOperarioFecha
        Dim bDiaNormal As Boolean
        Dim strIDTurno As String
        Dim dataIniFin As Business.ControlPresencia.ControlPresencia.DataGetTurnoPeriodo
        Dim turnoFechas As Business.ControlPresencia.ControlPresencia.DataGetTurnoFechas
        Dim dataIniFinAnterior As Business.ControlPresencia.ControlPresencia.DataGetTurnoPeriodo
        Dim turnoFechasAnterior As Business.ControlPresencia.ControlPresencia.DataGetTurnoFechas

        ' After the first pass GrdDetalle holds the DataView set below. Before that it holds the
        ' query's DataTable, so the table is wrapped only once and the same view has its RowFilter
        ' replaced each time.
        If TypeOf Me.GrdDetalle.DataSource Is DataView Then
            dv = CType(Me.GrdDetalle.DataSource, DataView)
        Else
            dv = New DataView(DirectCast(Me.GrdDetalle.DataSource, DataTable))
        End If

        ' Detail editing is allowed only while a summary row with an operator is selected. New
        ' detail rows then default to that operator and date.
        If Me.GrdDedicacion.RowCount > 0 AndAlso Length(Me.GrdDedicacion.GetValue("IDOperario")) > 0 Then
            bDiaNormal = True
            Me.GrdDetalle.Columns("IDOperario").DefaultValue = Me.GrdDedicacion.GetValue("IDOperario")
            Me.GrdDetalle.Columns("Fecha").DefaultValue = Me.GrdDedicacion.GetValue("Fecha")
            Me.GrdDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            Me.GrdDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
            Me.GrdDetalle.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            f.Add(New StringFilterItem("IDOperario", Me.GrdDedicacion.GetValue("IDOperario")))
            f.Add(New DateFilterItem("Fecha", Me.GrdDedicacion.GetValue("Fecha")))

            'VERIFICAMOS SI ES UN DÍA DE CAMBIO DE TURNO
            dtOficialFecha = New Business.ControlPresencia.ControlPresencia.DataOperarioFecha(Me.GrdDedicacion.GetValue("IDOperario"), CDate(Me.GrdDedicacion.GetValue("Fecha")), Nothing)

            'OBTENEMOS EL IDTURNO DEL DÍA EN CUESTIÓN
            strIDTurno = ExpertisApp.ExecuteTask(Of Business.ControlPresencia.ControlPresencia.DataOperarioFecha, String)(AddressOf Business.ControlPresencia.ControlPresencia.GetTurnoOperarioDia, dtOficialFecha)

            ' When the day's shift starts and ends on different days of the month, the date filter
            ' is replaced by a time window. For example, a shift from 22:00 on the 10th to 06:00
            ' on the 11th shows Hora from 10 22:00 to 11 06:00.
            If Length(strIDTurno) > 0 Then
                dataIniFin = New Business.ControlPresencia.ControlPresencia.DataGetTurnoPeriodo(strIDTurno, CDate(Me.GrdDedicacion.GetValue("Fecha")))
                turnoFechas = ExpertisApp.ExecuteTask(Of Business.ControlPresencia.ControlPresencia.DataGetTurnoPeriodo, Business.ControlPresencia.ControlPresencia.DataGetTurnoFechas)(AddressOf Business.ControlPresencia.ControlPresencia.GetTurnoFechas, dataIniFin)

                ' Comparing a Date with Nothing compares it with the default Date value, so a
                ' shift period that was not found is skipped.
                If turnoFechas.fechaInicio <> Nothing AndAlso _
                    turnoFechas.fechaFin <> Nothing AndAlso _
                    turnoFechas.fechaInicio.Day <> turnoFechas.fechaFin.Day Then
                    f.Clear()
                    f.Add(New StringFilterItem("IDOperario", Me.GrdDedicacion.GetValue("IDOperario")))
                    f.Add(New DateFilterItem("Hora", FilterOperator.GreaterThanOrEqual, turnoFechas.fechaInicio))
                    f.Add(New DateFilterItem("Hora", FilterOperator.LessThanOrEqual, turnoFechas.fechaFin))
                    bDiaNormal = False
                End If
            End If

            ' For a normal day, if the previous day's shift ran past midnight, rows before its end
            ' are excluded, since they belong to that night. For example, a previous shift ending
            ' at 06:00 on the 11th leaves only Hora from 06:00 on the 11th.
            If bDiaNormal Then
                'VERIFICAMOS SI EL DÍA ANTERIOR FUE DE CAMBIO DE TURNO
                dtOficialFecha = New Business.ControlPresencia.ControlPresencia.DataOperarioFecha(Me.GrdDedicacion.GetValue("IDOperario"), CDate(Me.GrdDedicacion.GetValue("Fecha")).AddDays(-1), Nothing)

                strIDTurno = ExpertisApp.ExecuteTask(Of Business.ControlPresencia.ControlPresencia.DataOperarioFecha, String)(AddressOf Business.ControlPresencia.ControlPresencia.GetTurnoOperarioDia, dtOficialFecha)

                If Length(strIDTurno) > 0 Then
                    dataIniFinAnterior = New Business.ControlPresencia.ControlPresencia.DataGetTurnoPeriodo(strIDTurno, CDate(Me.GrdDedicacion.GetValue("Fecha")).AddDays(-1))
                    turnoFechasAnterior = ExpertisApp.ExecuteTask(Of Business.ControlPresencia.ControlPresencia.DataGetTurnoPeriodo, Business.ControlPresencia.ControlPresencia.DataGetTurnoFechas)(AddressOf Business.ControlPresencia.ControlPresencia.GetTurnoFechas, dataIniFinAnterior)

                    If turnoFechasAnterior.fechaInicio <> Nothing AndAlso _
                        turnoFechasAnterior.fechaFin <> Nothing AndAlso _
                        turnoFechasAnterior.fechaInicio.Day <> turnoFechasAnterior.fechaFin.Day Then
                        f.Add(New DateFilterItem("Hora", FilterOperator.GreaterThanOrEqual, turnoFechasAnterior.fechaFin))
                    End If
                End If
            End If
        Else
            ' With no usable summary row, the detail grid becomes read-only, and NoRowsFilterItem
            ' empties the view.
            Me.GrdDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            Me.GrdDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            Me.GrdDetalle.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            f.Add(New NoRowsFilterItem)
        End If
        ' The filter is composed into ADO RowFilter syntax. The view is then reassigned and
        ' refetched so the grid redraws with the new rows.
        dv.RowFilter = f.Compose(New AdoFilterComposer)
        Me.GrdDetalle.DataSource = dv
        Me.GrdDetalle.Refetch()
    End Sub

#End Region

#Region "Sobreescribir guardado de datos"
    'REFRESCAR GRID PRINCIPAL TRAS MODIFICACIONES
    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        ' The base class saves first, and the query then reruns, so the dedication summary is
        ' recomputed from the saved detail rows and the detail filter is rebuilt through
        ' QueryExecuted.
        MyBase.UpdateData(endCurrentEdit)
        Me.ExecuteQuery.InvokeOnClick()
    End Sub
#End Region
End Class
