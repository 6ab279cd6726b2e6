' Drives two grids of the works maintenance form: the per-work certification grid, with its linked
' measurement grid, and the due-date grid. Selecting a certification line requeries the
' measurement grid for that line. The GotFocus handlers seed column defaults from the current
' works row (CurrentRow) and the selected work row (drTrabajos), so new grid rows inherit them.
' The add/update, edit-cell and click handlers check required fields, lock columns depending on
' the radio options, and open the measurement dialog. Option Compare Text makes every plain string
' comparison here case-insensitive, including the Select Case matches on column keys and the
' duplicate-work check.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DI
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoObras
    Inherits SimpleMnto

#Region "Métodos Protegidos"

#Region "Certificación por trabajos"
    ''' <summary>
    ''' Nothing happens while the grid is missing or the form has no record. With a row selected,
    ''' the measurement grid is requeried for that line's id. A line without an id yet is requeried
    ''' with -1 instead, so the previous line's measurements are not left on screen. With no current
    ''' row, the measurement grid is emptied.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCertificacionTrabajo.SelectionChanged
        Dim ffiltro As New Filter
        If Not IsNothing(GridCertificacionTrabajo) AndAlso RecordsState <> RecordsState.NoExisteNingunRegistro Then
            If (GridCertificacionTrabajo.Row <> -1) Then
                If (Length(GridCertificacionTrabajo.GetValue("IdLineaCertificacionTrabajo")) > 0) Then
                    ffiltro.Add("IdLineaCertificacionTrabajo", FilterOperator.Equal, GridCertificacionTrabajo.Value("IdLineaCertificacionTrabajo"))
                Else
                    ffiltro.Add("IdLineaCertificacionTrabajo", FilterOperator.Equal, -1)
                End If
                Me.GridCertificacionMedicion.ReQuery(ffiltro)
            Else
                Me.GridCertificacionMedicion.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults that a row added in this grid starts with: always the current works id,
    ''' plus the work id, code and planned quantity when the control-level view is active and the
    ''' selected work row is a real work line.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCertificacionTrabajo.GotFocus
        With Me.GridCertificacionTrabajo
            .Columns("IDObra").DefaultValue = CurrentRow("IDObra")
            'Si estoy en la vista a nivel de control y he entrado en la seleccion de un trabajo, le asigno 
            'los valores por defecto que he seleccionado
            If Me.rbtNivelControl.Checked AndAlso Not IsNothing(drTrabajos) AndAlso Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.LineaTrabajo Then
                ' Each work default is only overwritten when the work row has a value, so an empty
                ' field keeps whatever default the column already had.
                If Length(drTrabajos("IDTrabajo")) > 0 Then .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                If Length(drTrabajos("CodTrabajo")) > 0 Then .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If Length(drTrabajos("QPrev")) > 0 Then .Columns("QPrev").DefaultValue = drTrabajos("QPrev")
            Else
                ' Outside the control-level work case the work defaults are cleared, so a work
                ' chosen earlier does not carry over into new rows.
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
                .Columns("QPrev").DefaultValue = DBNull.Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs for both new and edited rows. The required fields are checked in a fixed order, and the
    ''' first empty one cancels the save with a single message. The duplicate check runs only when
    ''' every field is filled and the line id is 0.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCertificacionTrabajo.AddingRecord, GridCertificacionTrabajo.UpdatingRecord
        Dim c As Integer

        If Me.GridCertificacionTrabajo.RowCount > 0 Then
            If Length(Me.GridCertificacionTrabajo.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.GridCertificacionTrabajo.Value("qpi")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("PI es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.GridCertificacionTrabajo.Value("PIPorc")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("% PI es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.GridCertificacionTrabajo.Value("PIOrigen")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("PI Origen es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(Me.GridCertificacionTrabajo.Value("PIPorcOrigen")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("% PI Origen es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Me.GridCertificacionTrabajo.Value("IDLineaCertificacionTrabajo") = 0 Then
                'Filtro el datasource para comprobar que la combinación certificación-trabajo no se repite
                'Para certificaciones por defecto
                c = (From fila In CType(Me.GridCertificacionTrabajo.DataSource, DataTable) _
                            Where Nz(fila.Item("IDCertificacion"), 0) = Nz(Me.GridCertificacionTrabajo.Value("IDCertificacion"), 0) _
                            And (Length(fila.Item("CodTrabajO")) AndAlso _
                            fila.Item("CodTrabajo") = Me.GridCertificacionTrabajo.Value("CodTrabajo") Or _
                            (Length(fila.Item("CodTrabajo")) = 0 AndAlso _
                            Length(Me.GridCertificacionTrabajo.Value("CodTrabajo")) = 0))).Count

                ' Counts rows with the same certification id and either the same work code
                ' (compared case-insensitively) or an empty code on both. For example,
                ' certification 5 already holding work "T1" rejects a new line for certification 5
                ' with work "t1". Any count above zero cancels the save.
                If c > 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("Un trabajo no puede tener certificaciones repetidas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Narrows the grid's lookups. The work lookup lists only works of the current project that are
    ''' billed by certification and are either work lines or untranslated lines. The certification
    ''' lookup lists only open certifications of the current project.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCertificacionTrabajo.AdvSearchSetPredefinedFilter
        With Me.GridCertificacionTrabajo
            Select Case e.Key
                Case "CodTrabajo"
                    e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"))
                    e.Filter.Add("TipoFacturacion", FilterOperator.Equal, enumotTipoFacturacion.E7_Certificacion)
                    ' The two line-type alternatives go into their own OR group, which is then
                    ' added as a single condition, so it is ANDed with the project and billing
                    ' filters.
                    Dim filtro As New Filter(FilterUnionOperator.Or)
                    filtro.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.LineaTrabajo)
                    filtro.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.SinTraducir)
                    e.Filter.Add(filtro)
                Case "NCertificacion"
                    e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"))
                    e.Filter.Add("Estado", FilterOperator.Equal, enumEstadoCertificacion.Abierta)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Editing needs AllowAddNew on and either no current row or a certification that is not
    ''' annulled. In per-work mode, every column except the work code and the certification type
    ''' stays editable. In any other mode only the two percentage columns can be edited, and the
    ''' same holds when the first condition fails but the chapter option is checked and the header
    ''' type is work certification. Every other case blocks all editing.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCertificacionTrabajo.EditingCell
        With Me.GridCertificacionTrabajo
            If .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True And ((.Row = -1) OrElse (.Value("EstadoCertificacion") <> enumEstadoCertificacion.Anulada)) Then
                'Si la certificación es por trabajos. Sólo se pueden cambiar aquellos campos que no tiene montados un XComp
                If Me.optCertificacionPorTrabajo.Checked Then
                    Select Case e.Column.Key
                        Case "CodTrabajo"
                            'Si estamos en un registro de la grid con el botón configurado, no editamos la celda
                            If (.Row <> -1) AndAlso (Length(.Value("CodTrabajo")) > 0) Then
                                ' Once a line has a work code the cell is locked and the ellipsis
                                ' button removed, while lines without a code get the button back.
                                ' ButtonStyle belongs to the whole column, so it reflects
                                ' whichever row was edited last.
                                e.Cancel = True
                                .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            Else
                                .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                            End If
                        Case "TipoCertificacion"
                            ' The certification type is never edited directly in per-work mode.
                            e.Cancel = True
                    End Select
                Else
                    If e.Column.Key <> "PIPorcOrigen" AndAlso e.Column.Key <> "PIPorc" Then
                        e.Cancel = True
                    End If

                End If
            ElseIf Me.optCertificacionPorCapitulos.Checked AndAlso Me.cbxTipoCertificacion.Value = enumTipoCertificacionCabecera.CertificacionTrabajos Then
                If e.Column.Key <> "PIPorcOrigen" AndAlso e.Column.Key <> "PIPorc" Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reacts only to clicks on a cell or the record selector of the Mediciones column. The
    ''' measurement dialog opens only when the measurement grid has rows and the clicked line
    ''' already has an id.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCertificacionTrabajo.Click
        Dim hit As Janus.Windows.GridEX.GridArea
        Dim col As Janus.Windows.GridEX.GridEXColumn
        Dim dblTotal As Double
        Dim dfreMedicion As System.Windows.Forms.DialogResult
        Dim cldMedicionesView As DataView
        Dim frm As frmMedicionesCertificacion

        With Me.GridCertificacionTrabajo
            If .Row <> -1 Then
                hit = .HitTest

                If hit = Janus.Windows.GridEX.GridArea.Cell Or hit = Janus.Windows.GridEX.GridArea.RecordSelector Then
                    col = .ColumnFromPoint
                    If Not IsNothing(col) Then

                        Select Case col.Key
                            Case "Mediciones"
                                'Si estoy en la certificación de líneas, no muestro la pantalla de mediciones
                                'Sólo la muestro si estoy seleccionando una línea de trabajo

                                If Me.GridCertificacionMedicion.RecordCount > 0 AndAlso Length(.Value("IDLineaCertificacionTrabajo")) > 0 Then
                                    frm = New frmMedicionesCertificacion
                                    ' The dialog works on a view of the measurement grid's table,
                                    ' filtered to the clicked line, so only that line's rows are
                                    ' offered for editing.
                                    cldMedicionesView = New DataView(Me.GridCertificacionMedicion.DataSource)
                                    ' The id is concatenated unquoted as a number, for example id
                                    ' 42 gives the filter IdLineaCertificacionTrabajo=42.
                                    cldMedicionesView.RowFilter = "IdLineaCertificacionTrabajo=" & .Value("IDLineaCertificacionTrabajo")
                                    dfreMedicion = frm.AbrirMediciones(.Value("IDLineaCertificacionTrabajo"), .Value("IDCertificacion"), .Value("NCertificacion"), .Value("DescCertificacion"), .Value("IDTrabajo"), .Value("CodTrabajo"), .Value("DescTrabajo"), .Value("QPrev"), .Value("TipoCertificacion"), .AllowAddNew, cldMedicionesView, dblTotal)
                                    ' Only an OK result touches the grid: the view's underlying
                                    ' table is rebound to the measurement grid and dblTotal is
                                    ' written into the line's Total cell. Cancel leaves both as
                                    ' they were.
                                    If dfreMedicion = Windows.Forms.DialogResult.OK Then
                                        Me.GridCertificacionMedicion.DataSource = cldMedicionesView.Table
                                        .SetValue("Total", dblTotal)
                                    End If
                                End If
                        End Select
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Colours record rows by certification type: client and production certifications get their
    ''' named format styles, and any other type keeps the default row style.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCertificacionTrabajo.FormattingRow
        With Me.GridCertificacionTrabajo
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                Select Case CInt(e.Row.Cells("TipoCertificacion").Value)

                    Case enumTipoCertificacionTrabajo.CertificacionCliente
                        e.Row.RowStyle = .FormatStyles("ClienteFormatStyle")
                    Case enumTipoCertificacionTrabajo.CertificacionProduccion
                        e.Row.RowStyle = .FormatStyles("ProduccionFormatStyle")

                End Select
            End If

        End With
    End Sub

    ''' <summary>
    ''' The Mediciones column is shown only in per-work mode, which matches the mode in which its
    ''' cell stays clickable in practice.
    ''' </summary>
    Protected Overridable Sub GridCertificacionTrabajo_FormattingColumns() Handles GridCertificacionTrabajo.FormattingColumns
        Me.GridCertificacionTrabajo.Columns("Mediciones").Visible = Me.optCertificacionPorTrabajo.Checked
    End Sub

    ''' <summary>
    ''' Shared by both milestone radio buttons and ignored until the works table has rows. The
    ''' filter panel is shown only for per-work milestones. CheckedAll and the simulated TabTrabajos
    ''' click refresh the tab, and both are skipped while blnChecked is set or no data is loaded.
    ''' </summary>
    Protected Overridable Sub HitosObraChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtHitosTrabajo.CheckedChanged, rbtHitosObra.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            Me.pnlVerHitos.Visible = Me.rbtHitosTrabajo.Checked
            If Me.CurrentData IsNot Nothing AndAlso Not Me.blnChecked Then
                CheckedAll()
                Me.TabTrabajos_Click(Me.TabTrabajos, e)
            End If
        End If
    End Sub

#End Region

#Region "Vencimientos"

    ''' <summary>
    ''' Opens a text dialog for the long due-date description. A null cell becomes an empty string
    ''' through the concatenation. The value is written back only on OK and only when the text
    ''' differs under an ordinal, case-sensitive comparison, so a change of letter case alone still
    ''' counts as an edit. The dialog is disposed on both outcomes.
    ''' </summary>
    Private Sub GridVencimientos_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridVencimientos.ColumnButtonClick
        With Me.GridVencimientos
            Select Case e.Column.Key
                Case "DescVencimiento"
                    Dim frm As New CommonClasses.FormularioTexto
                    frm.Text = .Columns(e.Column.Key).Caption
                    frm.Texto = .Value(e.Column.Key) & String.Empty
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If Not String.Equals(Me.GridVencimientos.GetValue("DescVencimiento") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
                            Me.GridVencimientos.SetValue("DescVencimiento", frm.Texto)
                        End If
                    End If
                    frm.Dispose()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Both currency radio buttons share this handler, and each price, amount, VAT and total column
    ''' pair shows the client-currency or the currency-A column according to which button is
    ''' checked.
    ''' </summary>
    Protected Overridable Sub rbtMonedaCliente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtMonedaA.CheckedChanged, rbtMonedaCliente.CheckedChanged
        With Me.GridVencimientos
            .Columns("PrecioVto").Visible = Me.rbtMonedaCliente.Checked
            .Columns("PrecioVtoA").Visible = Me.rbtMonedaA.Checked

            .Columns("ImpVencimiento").Visible = Me.rbtMonedaCliente.Checked
            .Columns("ImpVencimientoA").Visible = Me.rbtMonedaA.Checked

            .Columns("ImpIva").Visible = Me.rbtMonedaCliente.Checked
            .Columns("ImpIvaA").Visible = Me.rbtMonedaA.Checked

            .Columns("ImpTotal").Visible = Me.rbtMonedaCliente.Checked
            .Columns("ImpTotalA").Visible = Me.rbtMonedaA.Checked
        End With
    End Sub

    ''' <summary>
    ''' The work lookup is limited to the current project's works. The account lookup is limited to
    ''' the fiscal year held in mstrEjercicioActual, passed as a string filter.
    ''' </summary>
    Protected Overridable Sub GridVencimientos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVencimientos.AdvSearchSetPredefinedFilter
        With Me.GridVencimientos
            Select Case e.Key
                Case "CodTrabajo"
                    e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"))
                Case "IDCContable"
                    e.Filter.Add("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual, FilterType.String)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' New due dates inherit the project's currency, both exchange rates, payment terms, payment
    ''' day and VAT type from the current works row.
    ''' </summary>
    Protected Overridable Sub GridVencimientos_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridVencimientos.GotFocus
        With Me.GridVencimientos
            .Columns("IDObra").DefaultValue = CurrentRow("IDObra")

            .Columns("IDMoneda").DefaultValue = CurrentRow("IDMoneda")
            .Columns("CambioA").DefaultValue = CurrentRow("CambioA")
            .Columns("CambioB").DefaultValue = CurrentRow("CambioB")

            .Columns("IDFormaPago").DefaultValue = CurrentRow("IDFormaPago")
            .Columns("IDCondicionPago").DefaultValue = CurrentRow("IDCondicionPago")
            .Columns("IDDiaPago").DefaultValue = CurrentRow("IDDiaPago")
            .Columns("IDTipoIva").DefaultValue = CurrentRow("IDTipoIva")


            ' In per-work milestone mode the work's id, code, article and account become defaults,
            ' each only when present. The work row's CContable field feeds the IDCContable column.
            If Me.rbtHitosTrabajo.Checked AndAlso Not drTrabajos Is Nothing Then
                'Si es trabajo->gridhitos, cargo los valores que provienen del filtro de trabajos
                If Not Length(drTrabajos("IDTrabajo")) <= 0 Then .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                If Not Length(drTrabajos("CodTrabajo")) <= 0 Then .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If Not Length(drTrabajos("IDArticulo")) <= 0 Then .Columns("IDArticulo").DefaultValue = drTrabajos("IDArticulo")
                If Not Length(drTrabajos("CContable")) <= 0 Then .Columns("IDCContable").DefaultValue = drTrabajos("CContable")
            Else
                'Si es hitos obras, borro del grid los valores no necesarios para un hito de obra
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
                .Columns("IDArticulo").DefaultValue = DBNull.Value
                .Columns("IDCContable").DefaultValue = DBNull.Value
            End If
            ' The exchange-insurance default follows the checkbox each time the grid gains focus.
            .Columns("SeguroCambio").DefaultValue = chkSeguroCambio.Checked()
        End With
    End Sub

    ''' <summary>
    ''' The work code follows the same lock-once-set rule as the certification grid. Each price
    ''' column can only be edited while its currency is the one shown, matching the column
    ''' visibility set by the currency radio buttons.
    ''' </summary>
    Protected Overridable Sub GridVencimientos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVencimientos.EditingCell
        With Me.GridVencimientos
            Select Case e.Column.Key
                Case "CodTrabajo"
                    If (.Row <> -1) AndAlso (Length(.Value("CodTrabajo")) > 0) Then
                        e.Cancel = True
                        .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    End If
                Case "PrecioVto"
                    If Not Me.rbtMonedaCliente.Checked Then e.Cancel = True
                Case "PrecioVtoA"
                    If Not Me.rbtMonedaA.Checked Then e.Cancel = True
            End Select
        End With
    End Sub

#End Region

#End Region

    ' IMPORTANTE: NO ELIMINAR ESTA ESTRUCTURA
#Region " Tab: Trabajos "

    ' IMPORTANTE: NO ELIMINAR ESTA ESTRUCTURA
#Region " Controles: Tab 'Trabajos' "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses in this class can attach to them. The chapter
    ''' option is read by the certification edit rules, and the client-currency button drives the
    ''' due-date column toggle.
    ''' </summary>
    Public WithEvents optCertificacionPorCapitulos As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtMonedaCliente As Cyrinex.Expertis.Engine.UI.RadioButton
    ' NOTA: los controles deben ser Public

#End Region

#End Region

End Class
