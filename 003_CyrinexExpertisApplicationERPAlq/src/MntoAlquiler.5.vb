' Event handlers for a rental contract maintenance form. They keep a site's calendar in step with
' the contract dates through CalendarioObra tasks run by ExpertisApp.ExecuteTask, and they narrow
' lookup lists. They also drive four Janus grids of articles, tariffs, discounts and counter
' excess: each grid sets defaults for new rows when it gets focus, blocks cell edits while
' cbxEstado is Cerrado, and cancels AddingRecord for duplicates found by filtering a copy of the
' grid's DataTable. The handlers share CurrentRow, the cbxEstado value and the mblnCentroGestion
' flag. Option Compare Text makes every string comparison here case-insensitive, including the
' column Key checks and Select Case keys.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum


#End Region

Partial Public Class MntoAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

#End Region

    'Macro-contrato. 20/01/2014
    Private Sub cbxFechaInicio_cbxFechaFin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxFechaInicio.LostFocus, cbxFechaFin.LostFocus
        ' Fires when either date box loses focus, but only when the form is not in the DataEdit
        ' records state. If the calendar site and both dates are filled, it sends the selected
        ' calendar site, the current row's IDObra and the two dates to ActualizarCalendario. A
        ' blank value in any of the three skips the update.
        If Not (Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataEdit) Then
            If (Length(Me.advIDObraCalendario.Text) > 0 AndAlso Length(Me.cbxFechaInicio.Value) > 0 AndAlso Length(Me.cbxFechaFin.Value) > 0) Then
                'actualizar las fechas del calendario
                Dim data As New Cyrinex.Expertis.Business.Obra.CalendarioObra.dataActualizarCalendario(Me.advIDObraCalendario.Value, Me.CurrentRow("IDObra"), Me.cbxFechaInicio.Value, Me.cbxFechaFin.Value)
                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.CalendarioObra.dataActualizarCalendario)(AddressOf Cyrinex.Expertis.Business.Obra.CalendarioObra.ActualizarCalendario, data)
            End If
        End If
    End Sub

    'MACROCONTRATOS
    Private Sub cbxEstado_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxEstado.Validating
        ' Validating never sets e.Cancel, so a change of state always passes. It reapplies
        ' BloqueosNavegando and then ActiveExecuteActions, in that order.
        Me.BloqueosNavegando()
        Me.ActiveExecuteActions()
    End Sub

    ''' <summary>
    ''' The text box is shown only while the box is checked. Unchecking also empties it, so no value
    ''' stays behind in the hidden box.
    ''' </summary>
    Private Sub chkPedidoClienteAbierto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPedidoClienteAbierto.CheckedChanged
        Me.txtPedidoClienteAbierto.Visible = Me.chkPedidoClienteAbierto.Checked
        If Me.chkPedidoClienteAbierto.Checked = False Then
            Me.txtPedidoClienteAbierto.Text = String.Empty
        End If
    End Sub
    'Fin MacroContrato

    Private Sub advIDAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDAlmacen.SetPredefinedFilter
        ' The warehouse lookup offers only rows whose Deposito flag is True.
        e.Filter.Add(New BooleanFilterItem("Deposito", True))
    End Sub

    ''' <summary>
    ''' When a client is entered, the bank lookup is limited to that client's rows. With no client,
    ''' the list is not filtered.
    ''' </summary>
    Private Sub AdvIDClienteBanco_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDClienteBanco.SetPredefinedFilter
        If Length(Me.AdvIDCliente.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDCliente", Me.AdvIDCliente.Text))
        End If
    End Sub

    ''' <summary>
    ''' The flag is reset on every validation. It becomes True only for a row already in the
    ''' Modified state with a non-empty centre value, so Added or Unchanged rows always leave it
    ''' False.
    ''' </summary>
    Private Sub cbxIDCentroGestion_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cbxIDCentroGestion.Validated
        mblnCentroGestion = False
        If Me.CurrentRow.RowState = DataRowState.Modified Then
            If Length(Me.cbxIDCentroGestion.Value) > 0 Then
                mblnCentroGestion = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The current row's IdObra is assigned to the dialog before it is shown modally, so the value
    ''' is in place when the dialog opens.
    ''' </summary>
    Private Sub cmbDocumentacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDocumentacion.Click
        Dim owfrm As New frmDocumentos()

        owfrm.mIDObra = Me.CurrentRow.Item("IdObra")
        owfrm.ShowDialog()
    End Sub


    ''' <summary>
    ''' An empty value passes with no prompt. With a value, OK copies the selected site's calendar
    ''' into the current site from cbxFechaInicio onward. Cancel sets e.Cancel, which keeps focus in
    ''' the lookup and copies nothing.
    ''' </summary>
    Private Sub advIDObraCalendario_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDObraCalendario.Validating
        If (Length(Me.advIDObraCalendario.Value) > 0) Then
            If (ExpertisApp.GenerateMessage("Se va actualizar el calendario de la Obra. ¿Desea Continuar?.", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK) Then
                'copiar las fechas del calendario seleccionado a la obra actual
                Dim data As New Cyrinex.Expertis.Business.Obra.CalendarioObra.datosCopiaCalendarioObra(Me.CurrentRow.Item("IDObra"), Me.cbxFechaInicio.Value, Me.advIDObraCalendario.Value)
                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.CalendarioObra.datosCopiaCalendarioObra)(AddressOf Cyrinex.Expertis.Business.Obra.CalendarioObra.CopiaCalendarioObra, data)
            Else
                e.Cancel = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Acts only when the box is unchecked. It asks ObraMaterial for the current site's materials
    ''' whose NoFacturarDiasMinimos is True. If any exist, an informative message appears, but the
    ''' uncheck still stands. Checking the box shows no message.
    ''' </summary>
    Private Sub chkFacturarDiasMinimos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFacturarDiasMinimos.CheckedChanged
        If (Not Me.chkFacturarDiasMinimos.Checked) Then
            Dim filtro As New Cyrinex.Expertis.Engine.Filter()
            filtro.Add("IDObra", FilterOperator.Equal, Me.CurrentRow.Item("IDObra"))
            filtro.Add("NoFacturarDiasMinimos", FilterOperator.Equal, True, FilterType.Boolean)
            Dim oBObraMaterial As New Cyrinex.Expertis.Business.Obra.ObraMaterial
            Dim dtMat As DataTable = oBObraMaterial.Filter(filtro)
            If Not IsNothing(dtMat) AndAlso dtMat.Rows.Count > 0 Then
                ExpertisApp.GenerateMessage("Este cambio no tendrá influencia sobre los artículos que tienen la marca de 'No Facturar Días Mínimos' activada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the minimum-days check, here against NoFacturarPlusContadores. The message
    ''' is only informative and never reverts the checkbox.
    ''' </summary>
    Private Sub chkFacturarPlusPorContadores_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFacturarPlusPorContadores.CheckedChanged
        If (Not Me.chkFacturarPlusPorContadores.Checked) Then
            Dim filtro As New Cyrinex.Expertis.Engine.Filter()
            filtro.Add("IDObra", FilterOperator.Equal, Me.CurrentRow.Item("IDObra"))
            filtro.Add("NoFacturarPlusContadores", FilterOperator.Equal, True, FilterType.Boolean)
            Dim oBObraMaterial As New Cyrinex.Expertis.Business.Obra.ObraMaterial
            Dim dtMat As DataTable = oBObraMaterial.Filter(filtro)
            If Not IsNothing(dtMat) AndAlso dtMat.Rows.Count > 0 Then
                ExpertisApp.GenerateMessage("Este cambio no tendrá influencia sobre los artículos que tienen la marca de 'No Facturar Plus Contadores' activada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults for new article rows are set again on each focus. Tipo is 0 here, while the other
    ''' grids use 3, 1 and 4, so rows from the four grids are told apart by Tipo. UdValoracion
    ''' defaults to 1 and the discounts and Orden default to 0.
    ''' </summary>
    Private Sub GridSegurosArticulos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosArticulos.GotFocus
        With Me.GridSegurosArticulos
            .Columns("Tipo").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("Orden").DefaultValue = 0
        End With
    End Sub

    Private Sub GridSegurosArticulos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosArticulos.LostFocus
        ' Only grids that allow adding rows are moved to row -1 when they lose focus. Read-only
        ' grids keep their current row.
        If (Me.GridSegurosArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True) Then
            Me.GridSegurosArticulos.Row = -1
        End If
    End Sub

    Private Sub GridSegurosArticulos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSegurosArticulos.EditingCell
        With Me.GridSegurosArticulos
            ' While the contract is Cerrado, every cell edit is cancelled and the IDArticulo
            ' lookup button is removed. ButtonStyle belongs to the column, so this affects every
            ' row, and the next edit in another state puts the ellipsis back. In any other state
            ' TipoFactAlquiler stays read-only. Dto1 is editable unless the row's SinDtoEnAlquiler
            ' is True; a null value counts as False, so Dto1 can then be edited.
            If Me.cbxEstado.Value = enumocEstado.Cerrado Then
                e.Cancel = True
                If e.Column.Key = "IDArticulo" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else
                Select Case e.Column.Key
                    Case "IDArticulo" : .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Case "TipoFactAlquiler"
                        e.Cancel = True
                    Case "Dto1"
                        e.Cancel = Nz(.Value("SinDtoEnAlquiler"), False)
                End Select
            End If
        End With
    End Sub

    Private Sub GridSegurosArticulos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridSegurosArticulos.FormattingRow
        With Me.GridSegurosArticulos
            ' Only record rows are styled, so group and header rows are skipped. Rows with
            ' Especial set get the EspecialFormatStyle.
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                If CBool(e.Row.Cells("Especial").Value) Then
                    e.Row.RowStyle = .FormatStyles.Item("EspecialFormatStyle")
                End If
            End If
        End With
    End Sub

    Private Sub GridSegurosArticulos_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridSegurosArticulos.AddingRecord
        With Me.GridSegurosArticulos
            ' The filter runs on a copy of the bound DataTable, so setting RowFilter never changes
            ' what the grid shows. If any row in the copy has the same IDArticulo as the row being
            ' added, the add is cancelled. For example, with ART1 already listed, a second ART1
            ' gives a count of 1 and is rejected.
            Dim dv As New DataView(CType(.DataSource, DataTable).Copy)
            Dim [oF] As New Filter
            [oF].Add(New StringFilterItem("IDArticulo", .Value("IDArticulo")))

            dv.RowFilter = [oF].Compose(New AdoFilterComposer)
            If dv.Count > 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Ya hay dado de alta un precio para este artículo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub

    Private Sub GridSegurosTarifas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosTarifas.GotFocus
        With Me.GridSegurosTarifas
            ' New tariff rows only get Tipo 3. Orden is not defaulted because AddingRecord fills
            ' it through CalcularOrdenTarifa.
            .Columns("Tipo").DefaultValue = 3
        End With
    End Sub

    Private Sub GridSegurosTarifas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosTarifas.LostFocus
        If (Me.GridSegurosTarifas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True) Then
            Me.GridSegurosTarifas.Row = -1
        End If
    End Sub

    Private Sub GridSegurosTarifas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSegurosTarifas.EditingCell
        With Me.GridSegurosTarifas
            If Me.cbxEstado.Value = enumocEstado.Cerrado Then
                e.Cancel = True
                If e.Column.Key = "IDTarifa" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else
                If e.Column.Key = "IDTarifa" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                End If
            End If
        End With
    End Sub

    Private Sub GridSegurosTarifas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridSegurosTarifas.AddingRecord
        With Me.GridSegurosTarifas
            ' IDTarifa is required, and a blank one is rejected before any other check. For a
            ' unique tariff, Orden is computed and written into the row before the add is
            ' committed. A tariff already on the contract is refused with a warning.
            If Length(.GetValue("IDTarifa")) > 0 Then
                Dim dv As New DataView(CType(.DataSource, DataTable).Copy)
                Dim [oF] As New Filter
                [oF].Add(New StringFilterItem("IDTarifa", .GetValue("IDTarifa")))
                dv.RowFilter = [oF].Compose(New AdoFilterComposer)

                If dv.Count = 0 Then
                    Dim intNum As Integer = CalcularOrdenTarifa()
                    .SetValue("Orden", intNum)
                Else
                    ExpertisApp.GenerateMessage("Este Contrato de Alquiler ya tiene asociada esa Tarifa.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            Else
                ExpertisApp.GenerateMessage("El ID Tarifa es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Starts from the row's own Orden when it has one, otherwise from RowCount + 1. It then raises
    ''' the number until no row in a copy of the grid's table has that Orden. For example, with
    ''' three rows whose orders are 1, 2 and 4, the start is 4, which is taken, so 5 is returned.
    ''' </summary>
    Private Function CalcularOrdenTarifa() As Integer
        Dim intNum As Integer
        If Length(GridSegurosTarifas.GetValue("Orden")) > 0 Then
            intNum = GridSegurosTarifas.GetValue("Orden")
        Else
            intNum = GridSegurosTarifas.RowCount + 1
        End If

        Dim boSalir As Boolean = False
        Dim dv As New DataView(CType(GridSegurosTarifas.DataSource, DataTable).Copy)
        Dim [oF] As New Filter

        While Not boSalir
            ' The filter is cleared on each pass so that it holds only the current candidate.
            ' Otherwise the Orden conditions would pile up and never match.
            [oF].Clear()
            [oF].Add(New StringFilterItem("Orden", intNum))
            dv.RowFilter = [oF].Compose(New AdoFilterComposer)

            If dv.Count > 0 Then
                intNum += 1
            Else
                boSalir = True
            End If
        End While

        Return intNum
    End Function
    Private Sub GridSegurosDtos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosDtos.GotFocus
        With Me.GridSegurosDtos
            ' Defaults for new discount rows: Tipo 1, with zero discounts and zero order.
            .Columns("Tipo").DefaultValue = 1
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("Orden").DefaultValue = 0
        End With
    End Sub

    Private Sub GridSegurosDtos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosDtos.LostFocus
        ' Leaves the new-row position only when the discounts grid accepts new rows, the same as
        ' the other grids.
        If (Me.GridSegurosDtos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True) Then
            Me.GridSegurosDtos.Row = -1
        End If
    End Sub

    Private Sub GridSegurosDtos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridSegurosDtos.AdvSearchSetPredefinedFilter
        With Me.GridSegurosDtos
            ' The family lookup shows only families of the row's IDTipo when one is set. Without a
            ' type, every family is offered.
            Select Case e.Key
                Case "IDFamilia"
                    If Length(.Value("IDTipo")) > 0 Then
                        e.Filter.Add("IdTipo", FilterOperator.Equal, .Value("IDTipo"), FilterType.String)
                    End If
            End Select
        End With
    End Sub

    Private Sub GridSegurosDtos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSegurosDtos.EditingCell
        With Me.GridSegurosDtos
            ' While the contract is Cerrado, edits are cancelled and the IDTipo and IDFamilia
            ' lookup buttons are removed. In any other state the buttons come back and TipoDato
            ' stays read-only.
            If Me.cbxEstado.Value = enumocEstado.Cerrado Then
                e.Cancel = True
                If e.Column.Key = "IDTipo" OrElse e.Column.Key = "IDFamilia" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else
                Select Case e.Column.Key
                    Case "IDTipo", "IDFamilia" : .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Case "TipoDato"
                        e.Cancel = True
                End Select
            End If
        End With
    End Sub

    Private Sub GridSegurosDtosAddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridSegurosDtos.AddingRecord
        With Me.GridSegurosDtos
            Dim dv As New DataView(CType(.DataSource, DataTable).Copy)
            Dim [oF] As New Filter
            Select Case CInt(Nz(.Value("TipoDato"), 0))
                Case enumTipoDatosCondiciones.TODOS
                    [oF].Add(New IsNullFilterItem("IDTipo", True))
                    [oF].Add(New IsNullFilterItem("IDFamilia", True))
                Case enumTipoDatosCondiciones.Tipo
                    [oF].Add(New StringFilterItem("IDTipo", .Value("IDTipo")))
                    [oF].Add(New IsNullFilterItem("IDFamilia", True))
                Case enumTipoDatosCondiciones.Familia
                    [oF].Add(New StringFilterItem("IDTipo", .Value("IDTipo")))
                    [oF].Add(New StringFilterItem("IDFamilia", .Value("IDFamilia")))
            End Select

            dv.RowFilter = [oF].Compose(New AdoFilterComposer)
            If dv.Count > 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Ya se ha dado de alta este tipo de Descuento para este Alquiler.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Not binds looser than =, so this reads as "family filled and type empty". A
                ' family given without its type is refused, but only after the duplicate check has
                ' passed.
                If Not Length(.Value("IDFamilia")) = 0 And Length(.Value("IdTipo")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Tipo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End With
    End Sub

    Private Sub GridSegurosExcesoContadores_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosExcesoContadores.GotFocus
        With Me.GridSegurosExcesoContadores
            ' Defaults for new counter-excess rows: Tipo 4, and zero for order, percentage, fixed
            ' amount, price and calculation type.
            .Columns("Tipo").DefaultValue = 4
            .Columns("Orden").DefaultValue = 0
            .Columns("PorcentajeSeguro").DefaultValue = 0
            .Columns("ImporteFijo").DefaultValue = 0
            .Columns("PrecioSeguroFactAlquiler").DefaultValue = 0
            .Columns("TipoCalculoSeguro").DefaultValue = 0
        End With
    End Sub

    Private Sub GridSegurosExcesoContadores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSegurosExcesoContadores.LostFocus
        ' Leaves the new-row position only when the grid allows adding rows.
        If (Me.GridSegurosExcesoContadores.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True) Then
            Me.GridSegurosExcesoContadores.Row = -1
        End If
    End Sub

    Private Sub GridSegurosExcesoContadores_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridSegurosExcesoContadores.AdvSearchSetPredefinedFilter
        With Me.GridSegurosExcesoContadores
            ' Like the discounts grid, the family lookup is narrowed to the row's IDTipo only when
            ' a type is set.
            Select Case e.Key
                Case "IDFamilia"
                    If Length(.Value("IDTipo")) > 0 Then
                        e.Filter.Add("IdTipo", FilterOperator.Equal, .Value("IDTipo"), FilterType.String)
                    End If
            End Select
        End With
    End Sub

    Private Sub GridSegurosExcesoContadores_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSegurosExcesoContadores.EditingCell
        With Me.GridSegurosExcesoContadores
            ' While the contract is Cerrado, all edits are cancelled and the article, type and
            ' family lookup buttons are removed. In any other state the buttons come back, and
            ' TipoDato and TipoCalculoSeguro stay read-only.
            If Me.cbxEstado.Value = enumocEstado.Cerrado Then
                e.Cancel = True
                If e.Column.Key = "IDArticulo" OrElse e.Column.Key = "IDTipo" OrElse e.Column.Key = "IDFamilia" Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else
                Select Case e.Column.Key
                    Case "IDArticulo", "IDTipo", "IDFamilia" : .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Case "TipoDato", "TipoCalculoSeguro" : e.Cancel = True
                End Select
            End If
        End With
    End Sub

End Class
