' Handles the events of a budget maintenance form's detail grids (centres, expenses, sundry items,
' measurements, characteristics), plus a contract file picker and the filter for the
' responsible-person search. The expense, sundry and measurement grids share one pattern. Their
' radio buttons refresh the work list through CheckedAll and TabTrabajos_Click. Focus or click
' seeds new-row defaults from CurrentRow and the selected work row drTrabajos. Saving demands a
' CodTrabajo, editing is blocked while cbxEstado is Provisional or Definitivo, the work search is
' limited to the current budget, and totals are recomputed after each add, update or delete.
' Option Compare Text makes the Select Case tests on column keys case-insensitive.
Option Compare Text
Imports Microsoft.VisualBasic
Imports Cyrinex.Expertis.Business.Obra.Utiles
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Obra.Trabajos

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Mantenimientos
Imports Cyrinex.Expertis.Business.Auxiliares

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " grid centros "

    ''' <summary>
    ''' The search for the increment work opens only for a cell click in the IDTrabajoIncremento
    ''' column.
    ''' </summary>
    Protected Overridable Sub GridCentros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentros.Click
        With GridCentros
            Dim ga As Janus.Windows.GridEX.GridArea
            ga = .HitTest()
            ' Only clicks on a cell pass this test, so a click on the column header does not
            ' open the search.
            If ga = Janus.Windows.GridEX.GridArea.Cell Then
                Dim objColumn As Janus.Windows.GridEX.GridEXColumn
                objColumn = CType(.ColumnFromPoint(), Janus.Windows.GridEX.GridEXColumn)
                If Not IsNothing(objColumn) Then
                    ' Other columns fall through with no action.
                    Select Case objColumn.Key
                        Case "IDTrabajoIncremento"
                            ' CBool converts the current row's TipoIncremento, so a row whose
                            ' value is False ignores the click.
                            If CBool(.Value("TipoIncremento")) Then
                                Me.OpenSearchTipoIncremento()
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

#End Region

#Region " Gastos "

    ''' <summary>
    ''' All three expense radio buttons share this handler. Each switch of mode sets the expense
    ''' panel's visibility and reloads the works tab.
    ''' </summary>
    Protected Overridable Sub GastosChecked(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbtPresupGastos.CheckedChanged, rbtPorNivelGastos.CheckedChanged, _
        rbtPorMultinivelGastos.CheckedChanged
        ' With no work rows loaded the handler does nothing, so even the panel visibility is left
        ' as it was.
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            ' The detail panel shows only in the by-level or multi-level modes; the plain budget
            ' mode hides it.
            Me.pnlVerGastos.Visible = Me.rbtPorNivelGastos.Checked Or Me.rbtPorMultinivelGastos.Checked
            ' The reload is skipped while blnChecked is True or no record is loaded. CheckedAll
            ' runs before TabTrabajos_Click so that the query sees every work marked.
            If Not IsNothing(Me.CurrentData) AndAlso Not Me.blnChecked Then
                'Marcamos los indicadores de check para todos los trabajos
                Me.CheckedAll()
                'Ejecutar la consulta con las macarcas de IdPresup
                Me.TabTrabajos_Click(Me.TabTrabajos, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares default values for a new expense line so it inherits the current budget and, in
    ''' by-level mode, the work selected in the works grid.
    ''' </summary>
    Protected Overridable Sub GridGastos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles GridGastos.GotFocus
        With Me.GridGastos
            ' Every new line gets the IDPresup of the record shown on the form.
            .Columns("IDPresup").DefaultValue = Me.CurrentRow("IDPresup")
            ' Only a selected Medicion or TrabajoObra line passes on its work; a null TipoLinea is
            ' compared as 0. Or evaluates both comparisons.
            If Me.rbtPorNivelGastos.Checked AndAlso Me.drTrabajos IsNot Nothing AndAlso _
                (Nz(Me.drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Medicion Or _
                    Nz(Me.drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.TrabajoObra) Then
                ' An empty IDTrabajoPresup or CodTrabajo leaves the earlier default in place
                ' rather than clearing it.
                If Length(Me.drTrabajos("IDTrabajoPresup")) > 0 Then
                    .Columns("IDTrabajoPresup").DefaultValue = Me.drTrabajos("IDTrabajoPresup")
                End If
                If Length(Me.drTrabajos("CodTrabajo")) > 0 Then
                    .Columns("CodTrabajo").DefaultValue = Me.drTrabajos("CodTrabajo")
                End If
            Else
                ' In the other modes, or with no suitable work selected, both work defaults are
                ' cleared so new lines start without a work.
                .Columns("IDTrabajoPresup").DefaultValue = System.DBNull.Value
                .Columns("CodTrabajo").DefaultValue = System.DBNull.Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs for both edits and new lines and refuses any save whose CodTrabajo has a Length of 0.
    ''' Cancelling keeps the row in edit and shows the warning.
    ''' </summary>
    Protected Overridable Sub GridGastos_Update(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles GridGastos.UpdatingRecord, GridGastos.AddingRecord
        ' On an empty grid no check is made.
        If GridGastos.RowCount > 0 Then
            If Length(GridGastos.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Protected Overridable Sub GridGastos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridGastos.EditingCell
        With Me.GridGastos
            ' Editing is possible only while the state is neither Provisional nor Definitivo; in
            ' those two states every cell edit is cancelled.
            If Me.cbxEstado.Value <> enumopcEstado.Provisional AndAlso Me.cbxEstado.Value <> enumopcEstado.Definitivo Then
                Select Case e.Column.Key
                    Case "CodTrabajo"
                        ' CodTrabajo can be entered, with its ellipsis button, only while .Row is
                        ' -1. On any other row the edit is cancelled, so an existing line's work
                        ' cannot be changed here.
                        If .Row = -1 Then
                            ' ButtonStyle belongs to the whole column, so this re-enables the
                            ' button that an edit on another row removed.
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                        Else
                            e.Cancel = True

                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        End If
                    ' Every other column stays editable without changes.
                    Case Else
                End Select
            Else
                e.Cancel = True
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the fixed part of the work search behind the CodTrabajo column. For budget 25 the
    ''' search lists only works with IDPresup = 25 AND (TipoLinea = Medicion OR TipoLinea =
    ''' TrabajoObra).
    ''' </summary>
    Protected Overridable Sub GridGastos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridGastos.AdvSearchSetPredefinedFilter
        With Me.GridGastos
            Select Case e.Key
                Case "CodTrabajo"
                    e.Filter.Add("IDPresup", FilterOperator.Equal, Me.CurrentRow("IdPresup"))
                    ' The Or group is nested inside the outer filter, so the two line types are
                    ' alternatives while the budget condition still applies to both.
                    Dim fl As New Filter(FilterUnionOperator.Or)
                    fl.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Medicion)
                    fl.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.TrabajoObra)
                    e.Filter.Add(fl)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Recomputes both expense totals from the grid rows after any delete, update or insert. Lines
    ''' of 100 and 250.5 give a sum of 350.5, which is then passed through xRound with
    ''' ObraPresupGeneral.mintRedondeoA.
    ''' </summary>
    Protected Overridable Sub TotalesGastos(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastos.RecordsDeleted, GridGastos.RecordUpdated, GridGastos.RecordAdded
        With Me.GridGastos
            Me.txtTotalGastos.Text = xRound(.GetTotal(.Columns("ImpPresupGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
            ' The sale-price total is summed from ImpPresupGastoVentaA in the same way as the cost
            ' total above.
            Me.txtTotalGastosVenta.Text = xRound(.GetTotal(.Columns("ImpPresupGastoVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
        End With
    End Sub

#End Region

#Region " Varios "

    ''' <summary>
    ''' Same mode switch as for expenses, acting on the sundry panel and radio buttons.
    ''' </summary>
    Protected Overridable Sub VariosChecked(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbtPresupVarios.CheckedChanged, rbtPorNivelVarios.CheckedChanged, _
        rbtPorMultinivelVarios.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            Me.pnlVerVarios.Visible = Me.rbtPorNivelVarios.Checked Or Me.rbtPorMultinivelVarios.Checked
            If Not IsNothing(Me.CurrentData) AndAlso Not Me.blnChecked Then
                'Marcamos los indicadores de check para todos los trabajos
                Me.CheckedAll()
                'Ejecutar la consulta con las macarcas de IdPresup
                Me.TabTrabajos_Click(Me.TabTrabajos, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Seeds new sundry lines with the budget and, in by-level mode with a Medicion or TrabajoObra
    ''' work selected, that work's ID and code. Empty values leave older defaults untouched.
    ''' </summary>
    Protected Overridable Sub GridVarios_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles GridVarios.GotFocus
        With Me.GridVarios
            .Columns("IDPresup").DefaultValue = Me.CurrentRow("IDPresup")
            If Me.rbtPorNivelVarios.Checked AndAlso Me.drTrabajos IsNot Nothing AndAlso _
                (Nz(Me.drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Medicion Or _
                    Nz(Me.drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.TrabajoObra) Then
                If Length(Me.drTrabajos("IDTrabajoPresup")) > 0 Then
                    .Columns("IDTrabajoPresup").DefaultValue = Me.drTrabajos("IDTrabajoPresup")
                End If
                If Length(Me.drTrabajos("CodTrabajo")) > 0 Then
                    .Columns("CodTrabajo").DefaultValue = Me.drTrabajos("CodTrabajo")
                End If
            Else
                ' Clearing both defaults keeps a work chosen in by-level mode from leaking into
                ' lines added in another mode.
                .Columns("IDTrabajoPresup").DefaultValue = System.DBNull.Value
                .Columns("CodTrabajo").DefaultValue = System.DBNull.Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Blocks saving or adding a sundry line without a work code; the check is skipped when the
    ''' grid has no rows.
    ''' </summary>
    Protected Overridable Sub GridVarios_Update(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
      Handles GridVarios.UpdatingRecord, GridVarios.AddingRecord
        If GridVarios.RowCount > 0 Then
            If Length(GridVarios.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Protected Overridable Sub GridVarios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVarios.EditingCell
        With Me.GridVarios
            ' The same state lock as the expense grid. Only the new-record row (.Row = -1) may set
            ' CodTrabajo, and any edit is cancelled in the Provisional and Definitivo states.
            If Me.cbxEstado.Value <> enumopcEstado.Provisional AndAlso Me.cbxEstado.Value <> enumopcEstado.Definitivo Then
                Select Case e.Column.Key
                    Case "CodTrabajo"
                        If .Row = -1 Then
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                        Else
                            e.Cancel = True

                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        End If
                    Case Else
                End Select
            Else
                e.Cancel = True
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

    ''' <summary>
    ''' Limits the sundry work search to the current budget and to Medicion or TrabajoObra lines.
    ''' </summary>
    Protected Overridable Sub GridVarios_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVarios.AdvSearchSetPredefinedFilter
        With Me.GridVarios
            Select Case e.Key
                Case "CodTrabajo"
                    e.Filter.Add("IDPresup", FilterOperator.Equal, Me.CurrentRow("IdPresup"))
                    Dim fl As New Filter(FilterUnionOperator.Or)
                    fl.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Medicion)
                    fl.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.TrabajoObra)
                    e.Filter.Add(fl)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Recomputes the sundry cost and sale totals from ImpPresupVariosA and ImpPresupVariosVentaA
    ''' after each change to the grid's records.
    ''' </summary>
    Protected Overridable Sub TotalesVarios(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVarios.RecordsDeleted, GridVarios.RecordUpdated, GridVarios.RecordAdded
        With Me.GridVarios
            Me.txtTotalVarios.Text = xRound(.GetTotal(.Columns("ImpPresupVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
            Me.txtTotalVariosVenta.Text = xRound(.GetTotal(.Columns("ImpPresupVariosVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
        End With
    End Sub

#End Region

#Region " Mediciones "


    ''' <summary>
    ''' Same mode switch for measurements: sets the measurement panel's visibility and reloads the
    ''' works tab through CheckedAll and TabTrabajos_Click.
    ''' </summary>
    Protected Overridable Sub MedicionesChecked(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbtPresupMedicion.CheckedChanged, rbtPorNivelMedicion.CheckedChanged, _
        rbtPorMultinivelMedicion.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            Me.pnlVerMediciones.Visible = Me.rbtPorNivelMedicion.Checked Or Me.rbtPorMultinivelMedicion.Checked
            If Not IsNothing(Me.CurrentData) AndAlso Not Me.blnChecked Then
                'Marcamos los indicadores de check para todos los trabajos
                Me.CheckedAll()
                'Ejecutar la consulta con las macarcas de IdPresup
                Me.TabTrabajos_Click(Me.TabTrabajos, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on a click on the measurements grid. Unlike the expense and sundry versions, it passes
    ''' on the selected work whatever that work's TipoLinea is.
    ''' </summary>
    Protected Overridable Sub GridMediciones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridMediciones.Click
        With Me.GridMediciones
            .Columns("IDPresup").DefaultValue = Me.CurrentRow("IDPresup")

            ' Only the by-level mode with a work selected copies work values; otherwise both
            ' defaults become DBNull.
            If Me.rbtPorNivelMedicion.Checked AndAlso Not IsNothing(Me.drTrabajos) Then
                If Length(Me.drTrabajos("IDTrabajoPresup")) > 0 Then
                    .Columns("IDTrabajoPresup").DefaultValue = Me.drTrabajos("IDTrabajoPresup")
                End If
                If Length(Me.drTrabajos("CodTrabajo")) > 0 Then
                    .Columns("CodTrabajo").DefaultValue = Me.drTrabajos("CodTrabajo")
                End If
            Else
                .Columns("IDTrabajoPresup").DefaultValue = System.DBNull.Value
                .Columns("CodTrabajo").DefaultValue = System.DBNull.Value
            End If
        End With
    End Sub
    ''' <summary>
    ''' Requires a work code on measurement lines being updated or added, as the other two grids do.
    ''' </summary>
    Protected Overridable Sub GridMediciones_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMediciones.UpdatingRecord, GridMediciones.AddingRecord
        If GridMediciones.RowCount > 0 Then
            If Length(GridMediciones.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Protected Overridable Sub GridMediciones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMediciones.EditingCell
        With Me.GridMediciones
            ' Measurement cells follow the same lock. Only the new-record row can set CodTrabajo,
            ' and no edits are allowed in the Provisional or Definitivo states.
            If Me.cbxEstado.Value <> enumopcEstado.Provisional AndAlso Me.cbxEstado.Value <> enumopcEstado.Definitivo Then
                Select Case e.Column.Key
                    Case "CodTrabajo"
                        If .Row = -1 Then
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                        Else
                            e.Cancel = True

                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        End If
                    Case Else
                End Select
            Else
                e.Cancel = True
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

    ''' <summary>
    ''' The measurement work search uses the same budget plus line-type filter as the expense and
    ''' sundry grids.
    ''' </summary>
    Protected Overridable Sub GridMediciones_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMediciones.AdvSearchSetPredefinedFilter
        With Me.GridMediciones
            Select Case e.Key
                Case "CodTrabajo"
                    e.Filter.Add("IDPresup", FilterOperator.Equal, Me.CurrentRow("IdPresup"))
                    Dim fl As New Filter(FilterUnionOperator.Or)
                    fl.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Medicion)
                    fl.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.TrabajoObra)
                    e.Filter.Add(fl)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only one total exists here, the rounded sum of the Total column, refreshed after deletes,
    ''' updates and inserts.
    ''' </summary>
    Protected Overridable Sub TotalesMediciones(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMediciones.RecordsDeleted, GridMediciones.RecordUpdated, GridMediciones.RecordAdded
        With Me.GridMediciones
            Me.txtTotalMedicion.Text = xRound(.GetTotal(.Columns("Total"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
        End With
    End Sub

#End Region

#Region " Caracteristicas "

    ''' <summary>
    ''' In editable states each cell being edited has its column switched to a plain text box,
    ''' whatever editor it had before. In the Provisional or Definitivo states the edit is cancelled
    ''' and the column's button removed.
    ''' </summary>
    Protected Overridable Sub GridCaracteristicas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCaracteristicas.EditingCell
        With Me.GridCaracteristicas
            If Me.cbxEstado.Value <> enumopcEstado.Provisional AndAlso Me.cbxEstado.Value <> enumopcEstado.Definitivo Then
                .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.TextBox
            Else
                e.Cancel = True
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

#End Region

#Region " Control de Contratos "

    ''' <summary>
    ''' Lets the user pick the contract document. The dialog opens in ExpertisApp.Path(), and the
    ''' chosen path is written into txtURLContrato.
    ''' </summary>
    Private Sub CmbUrlContrato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUrlContrato.Click
        Me.OpenDialog1.InitialDirectory = ExpertisApp.Path()
        Me.OpenDialog1.ShowDialog()
        ' The dialog result is not examined; only an empty FileName stops the update, leaving the
        ' text box unchanged.
        If Me.OpenDialog1.FileName = String.Empty Then Return
        Me.txtURLContrato.Text = Me.OpenDialog1.FileName
    End Sub

#End Region

    ''' <summary>
    ''' Restricts the responsible-person search to records whose Vendedor field equals 1.
    ''' </summary>
    Protected Overridable Sub AdvResponsable_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvResponsable.SetPredefinedFilter
        e.Filter.Add("Vendedor", FilterOperator.Equal, 1)
    End Sub
End Class
