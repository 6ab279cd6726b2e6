Option Compare Text

''' <summary>
''' The grouped report's share of the work over its vineyards (automatic, or typed when
''' fwiRepartoManual is on), its lock once generated, and the handlers of its lines, materials and
''' header searches.
''' </summary>
Partial Public Class BdgParteTrabajoAgrup

    ''' <summary>The share is typed only when it is manual.</summary>
    Private Sub CheckRepartoManual()
        If GridLineas.RootTable Is Nothing OrElse GridLineas.Columns("Porcentaje") Is Nothing Then Exit Sub
        If fwiRepartoManual.Checked Then
            GridLineas.Columns("Porcentaje").EditType = Janus.Windows.GridEX.EditType.TextBox
        Else
            GridLineas.Columns("Porcentaje").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
    End Sub

    ''' <summary>An automatic share is recalculated over the marked lines by their quantity.</summary>
    Private Sub AsignarPorcentaje()
        If fwiRepartoManual.Checked OrElse GridLineas.DataSource Is Nothing Then Exit Sub
        ObraParteAgrupado.RepartirPorcentajes(CType(GridLineas.DataSource, DataTable))
    End Sub

    ''' <summary>Changes in the report's grids make the record modified, so the form saves them.</summary>
    Private Sub CheckChanges(ByVal e As BusinessCallingEventArgs)
        If RecordsState <> RecordsState.Unmodified Then Exit Sub
        For Each g As Grid In New Grid() {GridLineas, GrdObservatorios, GridMateriales, GridMOD, GridCentros, GridVarios}
            If Not g.DataSource Is Nothing AndAlso Not CType(g.DataSource, DataTable).GetChanges Is Nothing Then
                RecordsState = RecordsState.Modified
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>A generated report (Estado not pending) is read only: header, vineyard filters, crew and its grids.</summary>
    Private Sub BloquearDatos()
        Dim pendiente As Boolean = (Nz(CurrentRow("Estado"), 0) = ObraParteAgrupado.enumBdgEstadoParteAgrupado.Pendiente)
        Panel1.Enabled = pendiente
        pnlFiltrosFinca.Enabled = pendiente
        fraGrupoOperarios.Enabled = pendiente
        For Each g As Grid In New Grid() {GridLineas, GridMateriales, GridMOD, GridCentros, GridVarios}
            If pendiente Then
                g.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                g.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            Else
                g.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                g.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            End If
        Next
        advIDSubTipoTrabajo.Enabled = pendiente AndAlso CurrentRow.RowState = DataRowState.Added
        advIDFactura.Enabled = pendiente AndAlso Length(advIDAlbaran.Value) = 0
        advIDAlbaran.Enabled = pendiente AndAlso Length(advIDFactura.Value) = 0
    End Sub

#Region " Líneas "

    Private Sub GridLineas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridLineas.AddingRecord
        If Length(GridLineas.GetValue("IDFinca")) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir una finca.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub GridLineas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLineas.Click
        Dim gArea As Janus.Windows.GridEX.GridArea = GridLineas.HitTest()
        If gArea = Janus.Windows.GridEX.GridArea.Record OrElse gArea = Janus.Windows.GridEX.GridArea.Cell Then LoadAnalisisFinca()
    End Sub

    ''' <summary>The vineyard is chosen only on a new line, the mark only on saved ones, the share only when manual.</summary>
    Private Sub GridLineas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridLineas.EditingCell
        Select Case e.Column.Key
            Case "CFinca"
                e.Cancel = GridLineas.Row <> -1
            Case "Marca"
                e.Cancel = GridLineas.Row = -1
            Case "Porcentaje"
                e.Cancel = Not fwiRepartoManual.Checked
        End Select
    End Sub

    Private Sub GridLineas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLineas.GotFocus
        If CurrentRow Is Nothing Then Exit Sub
        GridLineas.Columns("IDParteAgrupado").DefaultValue = CurrentRow("IDParteAgrupado")
        GridLineas.Columns("Marca").DefaultValue = False
        GridLineas.Columns("CerrarLinea").DefaultValue = False
    End Sub

    Private Sub GridLineas_RecordsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLineas.RecordAdded, GridLineas.RecordUpdated, GridLineas.RecordsDeleted
        AsignarPorcentaje()
    End Sub

    ''' <summary>A line marked with no quantity takes its vineyard's surface.</summary>
    Private Sub GridLineas_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridLineas.UpdatingCell
        If e.Column.Key = "Marca" AndAlso CBool(Nz(e.Value, False)) AndAlso CDbl(Nz(GridLineas.GetValue("Cantidad"), 0)) = 0 Then
            GridLineas.SetValue("Cantidad", Nz(GridLineas.GetValue("Superficie"), 0))
        End If
    End Sub

    Private Sub fwiRepartoManual_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiRepartoManual.Validated
        CheckRepartoManual()
        AsignarPorcentaje()
    End Sub

#End Region

#Region " Materiales "

    ''' <summary>A click on a lot-managed material's breakdown cell opens its lots.</summary>
    Private Sub GridMateriales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.Click
        Dim col As Janus.Windows.GridEX.GridEXColumn = GridMateriales.ColumnFromPoint()
        If col Is Nothing OrElse col.Key <> "Desglose" Then Exit Sub
        Dim gArea As Janus.Windows.GridEX.GridArea = GridMateriales.HitTest()
        If gArea = Janus.Windows.GridEX.GridArea.Record OrElse gArea = Janus.Windows.GridEX.GridArea.Cell Then AbrirDesglose()
    End Sub

    ''' <summary>An invoice or delivery note line is chosen only once its header names the invoice or note.</summary>
    Private Sub GridMateriales_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMateriales.EditingCell
        Select Case e.Column.Key
            Case "IDLineaFactura"
                e.Cancel = Length(advIDFactura.Value) = 0
            Case "IDLineaAlbaran"
                e.Cancel = Length(advIDAlbaran.Value) = 0
            Case Else
                Exit Sub
        End Select
        If e.Cancel Then
            GridMateriales.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        Else
            GridMateriales.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
        End If
    End Sub

    Private Sub GridMateriales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.GotFocus
        If CurrentRow Is Nothing Then Exit Sub
        GridMateriales.Columns("IDParteAgrupado").DefaultValue = CurrentRow("IDParteAgrupado")
    End Sub

#End Region

#Region " Cabecera "

    ''' <summary>A report comes from an invoice or from a delivery note, not both.</summary>
    Private Sub advIDAlbaran_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDAlbaran.Validating
        advIDFactura.Enabled = Length(advIDAlbaran.Value) = 0
    End Sub

    Private Sub advIDFactura_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDFactura.Validating
        advIDAlbaran.Enabled = Length(advIDFactura.Value) = 0
    End Sub

    Private Sub advIDFinca_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles advIDFinca.NotInList, advIDFincaHija.NotInList
        e.Cancel = True
        ExpertisApp.GenerateMessage("La finca no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>A vineyard chosen shows its name and clears the child vineyard.</summary>
    Private Sub advIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDFinca.SelectionChanged
        ulDescFinca.Text = Descripcion(e.Selected, "DescFinca")
        advIDFincaHija.Value = DBNull.Value
        ulDescFincaHija.Text = String.Empty
    End Sub

    ''' <summary>The vineyards offered are the zone's, when a zone is chosen.</summary>
    Private Sub advIDFinca_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDFinca.SetPredefinedFilter
        If Length(advZona.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDZonaFinca", advZona.Value))
    End Sub

    Private Sub advIDFincaHija_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDFincaHija.SelectionChanged
        ulDescFincaHija.Text = Descripcion(e.Selected, "DescFinca")
    End Sub

    ''' <summary>The subtypes offered are those of the report's work kind, when it has one.</summary>
    Private Sub advIDSubTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDSubTipoTrabajo.SetPredefinedFilter
        If Length(txtIDTipoObra.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoObra", txtIDTipoObra.Text))
        If Length(txtIDTipoTrabajo.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoTrabajo", txtIDTipoTrabajo.Text))
    End Sub

    Private Sub advZona_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles advZona.NotInList
        e.Cancel = True
        ExpertisApp.GenerateMessage("La zona no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>A zone chosen shows its name and clears the vineyards chosen outside it.</summary>
    Private Sub advZona_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advZona.SelectionChanged
        UnderLineLabel1.Text = Descripcion(e.Selected, "DescZonaFinca")
        advIDFinca.Value = DBNull.Value
        ulDescFinca.Text = String.Empty
        advIDFincaHija.Value = DBNull.Value
        ulDescFincaHija.Text = String.Empty
    End Sub

    Private Shared Function Descripcion(ByVal dt As DataTable, ByVal campo As String) As String
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse Not dt.Columns.Contains(campo) Then Return String.Empty
        Return dt.Rows(0)(campo) & String.Empty
    End Function

#End Region

End Class
