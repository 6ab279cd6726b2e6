' Drives a bank reconciliation screen over imported statement movements. Choosing a bank fills the
' account combo and triggers a refresh. A refresh re-queries the grid on the server by bank,
' branch, account, statement header and date ranges, then narrows the loaded rows locally by
' status, text and amount. The user checks movements and either runs automatic reconciliation
' through a business task or deletes unprocessed lines; rows that already carry an IDApunte can
' never be checked. Row formatting turns each movement's state into a style and a status icon.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.CIMntoBase
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase


    Private Sub AccionConciliacionAutomatica()
        Dim vLNewIDs(-1) As Integer

        ' Collects the IDs of checked rows, growing the array by one slot per row: with two IDs
        ' already stored, ReDim to upper bound 2 gives length 3 and the new ID goes into index 2.
        For Each vRowTmp As DataRow In GridMovimientos.DataSource.select("Expertis.CheckValue=True")
            ReDim Preserve vLNewIDs(vLNewIDs.Length)
            vLNewIDs(vLNewIDs.Length - 1) = vRowTmp("IDMovimiento")
        Next

        ' The array starts empty rather than Nothing, so no checked rows means length 0 and the
        ' user only gets the selection message.
        If Not vLNewIDs Is Nothing AndAlso vLNewIDs.Length > 0 Then
            'Hay registros
            Dim pDataTratarMovimientos As New Business.Financiero.CSB43Cabecera.DataTratarMovimientos(Nz(dudDiasTolerancia.Value, 0), vLNewIDs)
            ExpertisApp.ExecuteTask(Of Business.Financiero.CSB43Cabecera.DataTratarMovimientos)(AddressOf Business.Financiero.CSB43Cabecera.TratarMovimientos, pDataTratarMovimientos)
            ' Re-queries after the task so the grid shows the movements' new state before the
            ' completion message.
            cmdRefresh_Click(cmdRefresh, Nothing)
            ExpertisApp.GenerateMessage("Proceso Completado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro del Extracto para poder Conciliar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub AccionBorrarLineas()
        If GridMovimientos.CheckedRecordsCount > 0 Then
            Dim vDTA As DataTable = GridMovimientos.CheckedRecords
            ' Counts checked rows already marked Procesado; a single processed row blocks deletion
            ' of the whole selection.
            Dim vCountPorc As Integer = vDTA.AsEnumerable().Where(Function(x) x.Field(Of Boolean)("Procesado")).Select(Function(x) x.Field(Of Object)("IDMovimiento")).Count
            If vCountPorc = 0 Then
                If ExpertisApp.GenerateMessage("Se van a eliminar los registros seleccionados. ¿Desea continuar?", _
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim oBusinessCab As New Business.Financiero.CSB43Movimientos()
                    ' The table of checked records is passed to the business object as is.
                    oBusinessCab.Delete(vDTA)
                    cmdRefresh_Click(cmdRefresh, Nothing)

                    ExpertisApp.GenerateMessage("Proceso Completado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("No se pueden eliminar registros procesados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros para eliminar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Only this handler enables ExecuteActions and only the Validated handler disables it, so
    ''' clearing the bank takes effect once the control loses focus.
    ''' </summary>
    Private Sub AdvIDBanco_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDBanco.SelectionChanged
        ' Appending String.Empty turns an empty value into "" before the account lookup.
        CargarCuentasCorrientesBanco(Me.AdvIDBanco.Value & String.Empty)
        If Length(Me.AdvIDBanco.Value) > 0 Then
            Me.UiCommandManager1.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If

        cmdRefresh_Click(cmdRefresh, Nothing)
    End Sub

    Private Sub AdvIDBanco_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDBanco.Validated
        If Length(Me.AdvIDBanco.Value) = 0 Then
            Me.UiCommandManager1.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

        cmdRefresh_Click(cmdRefresh, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the account combo with the bank's own accounts, keyed as
    ''' "IDBanco.Sucursal.DigitoControl.NCuenta"; cboCuentaBancaria_Validated later splits this key
    ''' back on the dots.
    ''' </summary>
    Private Sub CargarCuentasCorrientesBanco(ByVal IDBanco As String)
        If Length(IDBanco) > 0 Then
            Dim vRowTmp As DataRow
            Dim vCuenta As String
            Dim vFirstCuentaCorriente As String
            Dim vDTExpr As New DataTable
            vDTExpr.Columns.Add("IDBancoPropio", GetType(String))
            vDTExpr.Columns.Add("DescBancoPropio", GetType(String))
            vDTExpr.Columns.Add("Cuenta", GetType(String))
            Dim vDT As DataTable = New BancoPropio().Filter(New StringFilterItem("IDBanco", IDBanco))
            For Each vRow As DataRow In vDT.Rows
                vCuenta = vRow("IDBanco") & String.Empty & "."
                vCuenta &= vRow("Sucursal") & String.Empty & "."
                vCuenta &= vRow("DigitoControl") & String.Empty & "."
                vCuenta &= vRow("NCuenta") & String.Empty
                ' Accounts whose dotted key is not exactly 23 characters are skipped, e.g. parts
                ' of 4, 4, 2 and 10 characters plus three dots give 23.
                If Length(vCuenta) = 23 Then
                    ' Only the first valid account is remembered, so it becomes the preselected
                    ' value.
                    If Length(vFirstCuentaCorriente) = 0 Then
                        vFirstCuentaCorriente = vCuenta
                    End If

                    vRowTmp = vDTExpr.NewRow
                    vRowTmp("Cuenta") = vCuenta
                    vRowTmp("IDBancoPropio") = vRow("IDBancoPropio")
                    vRowTmp("DescBancoPropio") = vRow("DescBancoPropio")
                    vDTExpr.Rows.Add(vRowTmp)
                End If
            Next
            cboCuentaBancaria.DataSource = vDTExpr
            If Length(vFirstCuentaCorriente) > 0 Then
                cboCuentaBancaria.Value = vFirstCuentaCorriente
                Me.GridMovimientos.Focus()
            End If
        Else
            ' With no bank, the combo is unbound and cleared.
            cboCuentaBancaria.DataSource = Nothing
            cboCuentaBancaria.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds the server-side filter for the grid; with no bank selected nothing happens and the
    ''' grid keeps its current rows.
    ''' </summary>
    Private Sub cboCuentaBancaria_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCuentaBancaria.Validated
        If Length(Me.AdvIDBanco.Value) = 0 Then
        Else
            Dim vIDOficinaBanco As String = String.Empty
            Dim vCuentaBanco As String = String.Empty
            If Length(Me.cboCuentaBancaria.Value) > 0 Then
                ' Index 1 of the dotted key is the branch and index 3 the account number, matching
                ' the order used in CargarCuentasCorrientesBanco.
                Dim vGropCuenta() As String = Split(Me.cboCuentaBancaria.Value, ".")
                vIDOficinaBanco = vGropCuenta(1)
                vCuentaBanco = vGropCuenta(3)
            End If

            Dim vFilter As New Filter()
            vFilter.Add(New StringFilterItem("IDBanco", Me.AdvIDBanco.Value))
            vFilter.Add(New StringFilterItem("IDOficina", vIDOficinaBanco))
            vFilter.Add(New StringFilterItem("Cuenta", vCuentaBanco))
            ' A value of -1 or less in mIDCSB43 means movements from any statement header are
            ' included.
            If mIDCSB43 > -1 Then
                vFilter.Add(New NumberFilterItem("IDCSB43", mIDCSB43))
            End If

            ' Each date bound is optional and inclusive; operation and value dates are filtered
            ' independently.
            If Length(Me.cbxFechaDesdeOp.Value) > 0 Then
                vFilter.Add(New DateFilterItem("FechaOperacion", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesdeOp.Value))
            End If

            If Length(Me.cbxFechaHastaOp.Value) > 0 Then
                vFilter.Add(New DateFilterItem("FechaOperacion", FilterOperator.LessThanOrEqual, Me.cbxFechaHastaOp.Value))
            End If

            If Length(Me.cbxFechaDesdeValor.Value) > 0 Then
                vFilter.Add(New DateFilterItem("FechaValor", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesdeValor.Value))
            End If

            If Length(Me.cbxFechaHastaValor.Value) > 0 Then
                vFilter.Add(New DateFilterItem("FechaValor", FilterOperator.LessThanOrEqual, Me.cbxFechaHastaValor.Value))
            End If

            ' Unticking "select all" here runs its CheckedChanged handler on the old rows; checks
            ' are then cleared and pending edits cancelled before the re-query replaces the data.
            Me.chkMarcarTodos.Checked = False
            Me.GridMovimientos.UnCheckAllRecords()
            Me.GridMovimientos.CancelData()
            Me.GridMovimientos.ReQuery(vFilter)


            'Filtros Locales
            FiltrosLocales()
        End If
    End Sub

    ''' <summary>
    ''' Re-queries the grid first, then refreshes the detail tabs so they reflect the new rows.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        cboCuentaBancaria_Validated(cboCuentaBancaria, Nothing)
        TabProcesados_SelectedTabChanged(TabProcesados, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Filters the already loaded rows through the DataView instead of going back to the server;
    ''' the previous RowFilter is always cleared first, so an empty filter shows every row.
    ''' </summary>
    Private Sub FiltrosLocales()
        Dim vFilterLocal As Filter
        If Not Me.GridMovimientos.DataSource Is Nothing Then
            Me.GridMovimientos.DataSource.DefaultView.RowFilter = String.Empty

            vFilterLocal = New Filter()
            If Me.cboProcesados.Value <> enumProcesados.enumTodos Then
                vFilterLocal.Add(New BooleanFilterItem("Procesado", cboProcesados.Value))
            End If
            If Me.cboConciliados.Value <> enumProcesados.enumTodos Then
                ' The second argument is True only when the reconciled combo holds 0.
                vFilterLocal.Add(New IsNullFilterItem("IDApunte", CInt(Me.cboConciliados.Value) = 0))
            End If
            If Length(Me.txtDescripcion.Text) > 0 Then
                ' The text is wrapped in % so it matches anywhere inside Descripcion.
                vFilterLocal.Add(New LikeFilterItem("Descripcion", "%" & Me.txtDescripcion.Text & "%"))
            End If
            ' Zero counts as "no bound", so an amount limit of exactly 0 cannot be set from either
            ' box.
            If Nz(Me.nbxImporteDesde.Value, 0) <> 0 Then
                vFilterLocal.Add(New NumberFilterItem("Importe", FilterOperator.GreaterThanOrEqual, Me.nbxImporteDesde.Value))
            End If
            If Nz(Me.nbxImporteHasta.Value, 0) <> 0 Then
                vFilterLocal.Add(New NumberFilterItem("Importe", FilterOperator.LessThanOrEqual, Me.nbxImporteHasta.Value))
            End If

            If vFilterLocal.Count > 0 Then
                ' The filter is composed into an ADO expression string that DataView.RowFilter
                ' accepts.
                Me.GridMovimientos.DataSource.DefaultView.RowFilter = vFilterLocal.Compose(New AdoFilterComposer())
            End If
        End If
    End Sub

    Private Sub cmdMostrarDetalle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMostrarDetalle.Click
        ' Detail tabs are refreshed only when the panel is being shown, not when it collapses.
        SplitContainer1.Panel2Collapsed = Not SplitContainer1.Panel2Collapsed
        If Not SplitContainer1.Panel2Collapsed Then
            TabProcesados_SelectedTabChanged(TabProcesados, Nothing)
        End If
    End Sub

    Private Sub chkMarcarTodos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMarcarTodos.CheckedChanged
        If Me.GridMovimientos.RowCount > 0 Then
            For Each vRow As DataRow In Me.GridMovimientos.DataSource.rows
                ' Rows already linked to an IDApunte are left untouched, matching the rule in
                ' GridMovimientos_CheckingRecord.
                If Length(vRow("IDApunte")) = 0 Then
                    vRow("Expertis.CheckValue") = Me.chkMarcarTodos.Checked
                End If
            Next
        End If
    End Sub

    Private Sub GridMovimientos_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles GridMovimientos.CheckingRecord
        ' Cancels the check on any movement already linked to an IDApunte, so reconciled movements
        ' cannot be selected.
        If Length(Me.GridMovimientos.Value("IDApunte")) > 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GridMovimientos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMovimientos.EditingCell
        Dim vFormulario As FormularioTexto
        Dim vTexto As String

        ' Editing the Status cell opens a read-only text window with the text Status builds from
        ' the first selected row; the cell itself is never changed here.
        Select Case e.Column.Key
            Case "Status"
                If Not Me.GridMovimientos.SelectedRows Is Nothing AndAlso _
                   Me.GridMovimientos.SelectedRows.Rows.Count > 0 Then
                    vTexto = Status(Me.GridMovimientos.SelectedRows.Rows(0))

                    vFormulario = New FormularioTexto
                    vFormulario.Texto = vTexto
                    vFormulario.SoloLectura = True
                    vFormulario.ShowDialog()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Style and icon follow a fixed precedence: IDApunte with Procesado, then IDApunte alone, then
    ''' Procesado alone, then neither.
    ''' </summary>
    Private Sub GridMovimientos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMovimientos.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If Length(e.Row.Cells("IDApunte").Value) > 0 AndAlso CBool(e.Row.Cells("Procesado").Value) Then
                e.Row.RowStyle = Me.GridMovimientos.FormatStyles("fmtProcConc")
                e.Row.Cells("Status").ImageIndex = 1
            ElseIf Length(e.Row.Cells("IDApunte").Value()) > 0 Then
                e.Row.RowStyle = Me.GridMovimientos.FormatStyles("fmtProcesado")
                e.Row.Cells("Status").ImageIndex = 1
            ElseIf CBool(e.Row.Cells("Procesado").Value) Then
                ' For rows that are processed but have no IDApunte, the icon shows the link found:
                ' a cobro or pago gives 3, a doubtful cobro, pago or apunte gives 4, and no link
                ' gives 2.
                e.Row.RowStyle = Me.GridMovimientos.FormatStyles("fmtConciliado")
                'Conciliacion automatica
                If Length(e.Row.Cells("IDCobro").Value) > 0 OrElse _
                   Length(e.Row.Cells("IDPago").Value) > 0 Then
                    e.Row.Cells("Status").ImageIndex = 3
                ElseIf Length(e.Row.Cells("IDCobrosDudosos").Value) > 0 OrElse _
                       Length(e.Row.Cells("IDPagosDudosos").Value) > 0 Then
                    e.Row.Cells("Status").ImageIndex = 4
                ElseIf Length(e.Row.Cells("IDApuntesDudosos").Value) > 0 Then
                    e.Row.Cells("Status").ImageIndex = 4
                Else
                    e.Row.Cells("Status").ImageIndex = 2
                End If
            Else
                ' Rows with neither IDApunte nor Procesado keep the grid's default style and get
                ' icon 2.
                e.Row.Cells("Status").ImageIndex = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the processed combo only reapplies the local filter, with no server query.
    ''' </summary>
    Private Sub cboProcesados_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProcesados.ValueChanged
        FiltrosLocales()
    End Sub

    ''' <summary>
    ''' Like the processed combo, this only reapplies the local filter.
    ''' </summary>
    Private Sub cboConciliados_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConciliados.ValueChanged
        FiltrosLocales()
    End Sub

End Class
End Namespace
