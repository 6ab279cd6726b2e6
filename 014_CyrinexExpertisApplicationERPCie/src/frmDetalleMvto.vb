' Shows a modal detail view of one inventory valuation row for a closing period: a header with
' exercise, period, article and warehouse, a one-row grid with the row's stock and candidate
' prices, and a grid of movements loaded for the chosen valuation criterion. AbrirDetalle runs the
' setup in order: header fields and the closed and posted flags from the row, then period dates
' from the closing record, then the detail grid, the criterion list, and finally the movement grid
' and its edit permission. Edits in either grid enable OK and Apply, and changing the criterion
' disables them. Both buttons save the detail table and write the edited physical stock back into
' the caller's row held in mRowData.
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business

Partial Public Class frmDetalleMvto
    Inherits FormBase

    ''' <summary>
    ''' Closed flag taken from the caller's row; while True, ActDesactElementos keeps the movement
    ''' grid read-only.
    ''' </summary>
    Private mblnCerrado As Boolean
    ''' <summary>
    ''' Posted flag taken from the caller's row; like mblnCerrado, it blocks editing of movements.
    ''' </summary>
    Private mblnContabilizado As Boolean
    ''' <summary>
    ''' Period bounds read in LoadDatosCierre and shown together in ulDescPeriodo. They keep their
    ''' default Date value when no closing record is found or a field is null.
    ''' </summary>
    Private mdteFechaDesde As Date
    Private mdteFechaHasta As Date

    ''' <summary>
    ''' The caller's own row, kept so that ActualizarMovimiento can write StockFisico back into it
    ''' and the caller sees the change without reloading.
    ''' </summary>
    Protected mRowData As DataRow

    ''' <summary>
    ''' Returns the result of the modal dialog. With a Nothing row the form is closed and the
    ''' function falls through, returning the default DialogResult.None.
    ''' </summary>
    Public Function AbrirDetalle(ByVal RowData As DataRow, ByVal Origen As enumtaValoracionDetalle) As System.Windows.Forms.DialogResult
        mRowData = RowData
        If (Not RowData Is Nothing) Then
            With RowData
                'CABECERA
                txtIDEjercicio.Text = .Item("IDEjercicio") & String.Empty
                fwiPeriodo.Text = .Item("IDMesCierre") & String.Empty
                txtIDArticulo.Text = .Item("IDArticulo") & String.Empty
                ulDescArticulo.Text = .Item("DescArticulo") & String.Empty
                txtIDAlmacen.Text = .Item("IDAlmacen") & String.Empty
                ulDescAlmacen.Text = .Item("DescAlmacen") & String.Empty
                ' Assigned directly, so Cerrado and Contabilizado must not be DBNull, because
                ' converting DBNull to Boolean throws.
                mblnCerrado = .Item("Cerrado")
                mblnContabilizado = .Item("Contabilizado")
                ' Periodo
                LoadDatosCierre(.Item("IDEjercicio"), .Item("IDMesCierre"))
            End With
            ulDescPeriodo.Text = mdteFechaDesde & " - " & mdteFechaHasta

            LoadGridDetalle(RowData)

            ' The criterion list must be bound before the next line sets the combo's Value.
            LoadEnums()

            ' Origen sets the starting criterion; the combo holds the enum's integer value.
            cbxCriterio.Value = CInt(Origen)
            RefreshDataGrid(txtIDEjercicio.Text, cbxCriterio.Value)

            Return Me.ShowDialog() 'Solo se mostrar el detalle
        Else
            Me.Close()
        End If
    End Function


    ''' <summary>
    ''' Builds a one-row table for the detail grid. Most fields are copied under the same name, but
    ''' the source's A-suffixed price columns (PrecioAlmacenA, PrecioEstandarA and so on) go into
    ''' unsuffixed columns, while ValorA keeps its name.
    ''' </summary>
    Private Sub LoadGridDetalle(ByVal RowData As DataRow)
        Dim dt As New DataTable()
        With dt
            .Columns.Add("IDEjercicio", GetType(String))
            .Columns.Add("IDMesCierre", GetType(Integer))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("IDAlmacen", GetType(String))
            .Columns.Add("IDDetalle", GetType(Integer))
            .Columns.Add("StockFisico", GetType(Double))
            .Columns.Add("StockActual", GetType(Double))
            .Columns.Add("PrecioAlmacen", GetType(Double))
            .Columns.Add("ValorA", GetType(Double))
            .Columns.Add("PrecioEstandar", GetType(Double))
            .Columns.Add("PrecioFIFOFecha", GetType(Double))
            .Columns.Add("PrecioFIFOMvto", GetType(Double))
            .Columns.Add("PrecioMedio", GetType(Double))
            .Columns.Add("PrecioUltimo", GetType(Double))
            .Columns.Add("FechaCalculo", GetType(Date))
            .Columns.Add("CriterioValoracion", GetType(Integer))
            .Columns.Add("Activo", GetType(Boolean))

        End With

        Dim Row As DataRow = dt.NewRow()

        With RowData 'Registro donde dejo los errores
            Row("IDEjercicio") = RowData("IDEjercicio")
            Row("IDMesCierre") = RowData("IDMesCierre")
            Row("IDArticulo") = RowData("IDArticulo")
            Row("IDAlmacen") = RowData("IDAlmacen")

            Row("IDDetalle") = RowData("IDDetalle")
            Row("StockFisico") = RowData("StockFisico")
            Row("StockActual") = RowData("StockActual")
            Row("PrecioAlmacen") = RowData("PrecioAlmacenA")
            Row("ValorA") = RowData("ValorA")
            Row("PrecioEstandar") = RowData("PrecioEstandarA")
            Row("PrecioFIFOFecha") = RowData("PrecioFIFOFechaA")
            Row("PrecioFIFOMvto") = RowData("PrecioFIFOMvtoA")
            Row("PrecioMedio") = RowData("PrecioMedioA")
            Row("PrecioUltimo") = RowData("PrecioUltimoA")
            Row("FechaCalculo") = RowData("FechaCalculo")
            Row("CriterioValoracion") = RowData("CriterioValoracion")
            ' A row without a valuation criterion is treated as not active, so
            ' GridDetalle_FormattingRow marks its PrecioAlmacen cell with the not-active style.
            If IsDBNull(RowData("CriterioValoracion")) Then
                Row("Activo") = False
            Else
                Row("Activo") = RowData("Activo")
            End If

        End With

        dt.Rows.Add(Row)
        ' Marks the row Unchanged, so only edits made in the grid leave it modified when the table
        ' is later passed to CierreInventarioDetalle.Update.
        dt.AcceptChanges()
        Me.GridDetalle.DataSource = dt
    End Sub

    Private Sub LoadEnums()
        With Me.cbxCriterio
            .DataSource = New EnumData("enumtaValoracionDetalle")
        End With
    End Sub
    Private Sub LoadDatosCierre(ByVal strEjercicio As String, ByVal intPeriodo As Integer)
        Dim Cierre As Cierre
        Cierre = New Cierre
        Dim dtbCierre As DataTable
        ' Looks up the closing record by exercise and period. An empty result leaves the dates and
        ' the movement date filters untouched and shows no message.
        dtbCierre = Cierre.SelOnPrimaryKey(strEjercicio, intPeriodo)
        If dtbCierre.Rows.Count > 0 Then
            If Not IsDBNull(dtbCierre.Rows(0).Item("FechaDesde")) Then
                mdteFechaDesde = dtbCierre.Rows(0).Item("FechaDesde")
                Me.cbxFechaMovimientoD.Value = mdteFechaDesde
            End If
            If Not IsDBNull(dtbCierre.Rows(0).Item("FechaHasta")) Then
                mdteFechaHasta = dtbCierre.Rows(0).Item("FechaHasta")
                Me.cbxFechaMovimientoH.Value = mdteFechaHasta
            Else
                ExpertisApp.GenerateMessage("El Período seleccionado no es válido. La Fecha de Cierre es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' StrEjecicio is not used here. The method reloads the movements and then recomputes whether
    ''' they may be edited.
    ''' </summary>
    Private Sub RefreshDataGrid(ByVal StrEjecicio As String, ByVal intCriterio As Integer)
        LoadGridMvto(intCriterio)
        ActDesactElementos()
    End Sub
    Private Sub ActDesactElementos()
        If Me.GridDetalle.RowCount > 0 Then
            ' Movements are editable only when every condition holds. For example, criterion
            ' PrecioMedio with StockFisico 0 on an open, unposted period allows editing, while the
            ' Inventario criterion or a StockFisico of -1 does not.
            If Me.cbxCriterio.Value <> enumtaValoracionDetalle.Inventario AndAlso Me.GridDetalle.GetValue("StockFisico") >= 0 AndAlso Not mblnCerrado AndAlso Not mblnContabilizado Then
                Me.GridMovimiento.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            Else
                Me.GridMovimiento.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            End If
        End If
    End Sub

    Private Sub GridDetalle_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridDetalle.CellValueChanged
        Me.cmbOK.Enabled = True
        Me.cmbAplicar.Enabled = True
    End Sub

    Private Sub GridMovimiento_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMovimiento.FormattingRow
        ' Correction rows take priority; the out-of-date style applies only to other rows whose
        ' movement date differs from their document date.
        If e.Row.Cells("IDTipoMovimiento").Value = enumTipoMovimiento.Correccion Then
            e.Row.RowStyle = Me.GridMovimiento.FormatStyles("LineaCorreccion")
        ElseIf e.Row.Cells("FechaMovimiento").Value <> e.Row.Cells("FechaDocumento").Value Then
            e.Row.RowStyle = Me.GridMovimiento.FormatStyles("fmtMovimientoFueraFecha")
        End If
    End Sub
    Private Sub GridMovimiento_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMovimiento.CellValueChanged
        Me.cmbOK.Enabled = True
        Me.cmbAplicar.Enabled = True
    End Sub
    Private Sub GridMovimiento_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridMovimiento.UpdatingCell
        With Me.GridMovimiento
            ' Rejects a non-numeric price and cancels the update, so the old value stays in the
            ' cell.
            If e.Column.Index = .Columns("PrecioA").Index Then
                If Not IsNumeric(.Value("PrecioA")) Then
                    ExpertisApp.GenerateMessage("Valor no válido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            End If
        End With
    End Sub

    Private Sub GridMovimiento_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMovimiento.EditingCell
        With Me.GridMovimiento
            If e.Column.Index = .Columns("PrecioA").Index Then
                ' Prices on correction and stock-adjustment movements cannot be edited.
                If .Value("IDTipoMovimiento") = enumTipoMovimiento.Correccion Or .Value("IDTipoMovimiento") = enumTipoMovimiento.AjusteStock Then
                    e.Cancel = True
                End If
            End If
        End With
    End Sub
    Private Sub GridDetalle_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridDetalle.FormattingRow
        With e.Row
            ' Highlights the price column that matches the row's valuation criterion. A criterion
            ' outside these five cases, such as DBNull, highlights nothing.
            Select Case .Cells("CriterioValoracion").Value
                Case enumtaValoracion.Estandar
                    .Cells("PrecioEstandar").FormatStyle = Me.GridDetalle.FormatStyles("PrecioAlmacen")
                Case enumtaValoracion.FIFOFecha
                    .Cells("PrecioFIFOFecha").FormatStyle = Me.GridDetalle.FormatStyles("PrecioAlmacen")
                Case enumtaValoracion.FIFOMvto
                    .Cells("PrecioFIFOMvto").FormatStyle = Me.GridDetalle.FormatStyles("PrecioAlmacen")
                Case enumtaValoracion.PrecioMedio
                    .Cells("PrecioMedio").FormatStyle = Me.GridDetalle.FormatStyles("PrecioAlmacen")
                Case enumtaValoracion.Ultimo
                    .Cells("PrecioUltimo").FormatStyle = Me.GridDetalle.FormatStyles("PrecioAlmacen")
            End Select
            If IsDBNull(.Cells("Activo").Value) OrElse Not .Cells("Activo").Value Then
                .Cells("PrecioAlmacen").FormatStyle = Me.GridDetalle.FormatStyles("ArticuloNoActivo")
            End If
        End With
    End Sub

    ''' <summary>
    ''' The buttons are disabled before reloading, because the new criterion's movements have not
    ''' been edited yet. Only four criteria reload the grid; any other value shows a warning and
    ''' leaves the grid as it was.
    ''' </summary>
    Private Sub fwiCriterio_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxCriterio.ValueChanged
        Me.cmbOK.Enabled = False
        Me.cmbAplicar.Enabled = False
        If Length(Me.cbxCriterio.Value) > 0 Then
            Select Case Me.cbxCriterio.Value
                Case enumtaValoracionDetalle.FIFOFecha, enumtaValoracionDetalle.FIFOMvto, enumtaValoracionDetalle.PrecioMedio, enumtaValoracionDetalle.Inventario
                    RefreshDataGrid(txtIDEjercicio.Text, Me.cbxCriterio.Value)
                Case Else
                    ExpertisApp.GenerateMessage("Valor no válido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If

    End Sub

    Private Sub chkCorrecciones_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCorrecciones.CheckedChanged
        If Not Me.GridMovimiento.DataSource Is Nothing AndAlso Me.GridMovimiento.RowCount > 0 Then
            ' The filter is cleared first so that checking the box shows all movements again;
            ' unchecking it then hides corrections.
            CType(Me.GridMovimiento.DataSource, DataTable).DefaultView.RowFilter = Nothing
            If Not chkCorrecciones.Checked Then
                Dim oFilter As New Filter
                oFilter.Add("IDTipoMovimiento", FilterOperator.Different, enumTipoMovimiento.Correccion)
                CType(Me.GridMovimiento.DataSource, DataTable).DefaultView.RowFilter = oFilter.Compose(New AdoFilterComposer)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves first; setting DialogResult then closes the modal form and returns OK from
    ''' AbrirDetalle.
    ''' </summary>
    Private Sub cmbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOK.Click
        ActualizarMovimiento()
        Me.DialogResult = Windows.Forms.DialogResult.OK 'Aceptar
    End Sub

    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        ' Closes the dialog without saving; any edits left in the grids are not stored.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel 'Cancelar
    End Sub
    ''' <summary>
    ''' Saves but keeps the dialog open. Apply stays disabled until another cell edit enables it
    ''' again.
    ''' </summary>
    Private Sub cmbAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAplicar.Click
        ActualizarMovimiento()
        Me.cmbAplicar.Enabled = False
    End Sub

    ''' <summary>
    ''' Commits any pending grid edit and then copies the edited physical stock back into the
    ''' caller's row, so the caller sees the new StockFisico. The grid's table is then saved and
    ''' rebound to the table that Update returns.
    ''' </summary>
    Private Sub ActualizarMovimiento()
        Me.GridDetalle.Update()
        mRowData("StockFisico") = Me.GridDetalle.GetRow().DataRow("StockFisico")
        If Not Me.GridDetalle.DataSource Is Nothing AndAlso Me.GridDetalle.RowCount > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim ciDetalle As New CierreInventarioDetalle
            Me.GridDetalle.DataSource = ciDetalle.Update(Me.GridDetalle.DataSource)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reloads the movements for the current criterion with the date filters as they stand. Unlike
    ''' RefreshDataGrid, it does not recompute edit permission.
    ''' </summary>
    Private Sub cmdFiltrarMovtos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFiltrarMovtos.Click
        LoadGridMvto(Me.cbxCriterio.Value)
    End Sub

End Class
