' Maintains two parallel grids on the budget form, GridMOD and GridCentros, with nearly identical
' handlers. On focus, each grid seeds default values for new rows from the current budget record.
' When the grid's per-level option is checked and the selected drTrabajos line is a Trabajo or
' LineaIncremento, the defaults also come from that line. Adding or saving a row without
' CodTrabajo is refused, and cell editing is locked by the budget state, by increment rows and by
' the Manual flag. The work-code search is limited to lines of the current budget, and the totals
' boxes are recalculated after each add, delete or update. Option Compare Text makes every string
' comparison on column keys and names here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.ObraPresup
#Region " Imports "

Imports System.ComponentModel

Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Business.CRM
Imports Cyrinex.Lornezo.Business.BusinessEnum

#End Region

Namespace Global.Cyrinex.Expertis.Application.ERP.ObraPresup
    Partial Public Class MntoObraPresup
        Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "

#End Region

        Protected Overridable Sub GridMOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMOD.GotFocus
            With GridMOD

                ' Ties every new row to the budget record currently shown on the form.
                .Columns.Item("IDPresup").DefaultValue = Me.CurrentRow("IDPresup")
                .Columns.Item("IDHora").DefaultValue = mstrIDHora
                .Columns.Item("DescHora").DefaultValue = mstrDescHora
                .Columns.Item("Manual").DefaultValue = False
                ' A null TipoLinea is read as 0 before being compared with the two accepted line
                ' types, so a row with no type takes the Else branch and gets no work defaults.
                If Me.rbtPorNivelMod.Checked AndAlso Not drTrabajos Is Nothing AndAlso (Nz(drTrabajos.Item("TipoLinea"), 0) = enumTipoLineaTrabajo.Trabajo Or Nz(drTrabajos.Item("TipoLinea"), 0) = enumTipoLineaTrabajo.LineaIncremento) Then
                    ' Each default is set only when the source field has content, so an empty
                    ' field leaves whatever default an earlier focus had put there.
                    If Length(drTrabajos.Item("IDTrabajoPresup")) > 0 Then
                        .Columns.Item("IDTrabajoPresup").DefaultValue = drTrabajos.Item("IDTrabajoPresup")
                    End If
                    If Length(drTrabajos.Item("CodTrabajo")) > 0 Then
                        .Columns.Item("CodTrabajo").DefaultValue = drTrabajos.Item("CodTrabajo")
                    End If
                    If Length(drTrabajos.Item("QPresup")) > 0 Then
                        .Columns.Item("QPresupTrabajo").DefaultValue = drTrabajos.Item("QPresup")
                    End If
                Else
                    ' Outside per-level mode the work defaults are cleared, so a new row is not
                    ' tied to a work line left over from an earlier focus.
                    .Columns.Item("IDTrabajoPresup").DefaultValue = DBNull.Value
                    .Columns.Item("CodTrabajo").DefaultValue = DBNull.Value
                    .Columns.Item("QPresupTrabajo").DefaultValue = DBNull.Value
                End If
                ' New rows start as ordinary lines, which keeps them out of the increment-row
                ' branches in EditingCell and FormattingRow.
                .Columns.Item("TipoIncremento").DefaultValue = 0

            End With
        End Sub

        Protected Overridable Sub GridMOD_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMOD.UpdatingRecord
            ' With no rows there is no current record to check, so an empty grid never blocks the
            ' update.
            If Me.GridMOD.RowCount > 0 Then
                If Length(Me.GridMOD.Value("CodTrabajo")) = 0 Then
                    e.Cancel = True
                    UI.ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End Sub

        Protected Overridable Sub GridMOD_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMOD.AddingRecord

            ' A missing work code cancels the add with a warning. Increment rows then go through
            ' ValidaADDIncrementos, whose result becomes Cancel, so a True return rejects the row.
            If Length(GridMOD.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                UI.ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            ElseIf GridMOD.Value("TipoIncremento") Then
                e.Cancel = ValidaADDIncrementos(GridMOD)
            End If

        End Sub

        Protected Overridable Sub GridMOD_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMOD.EditingCell
            With GridMOD
                ' In the Confirmado and Aceptado states every cell is read-only, and the cell's
                ' button is hidden so it cannot open a search.
                If Me.cbxEstado.Value <> enumopcEstado.Confirmado AndAlso Me.cbxEstado.Value <> enumopcEstado.Aceptado Then
                    ' On increment rows only Secuencia and IDTrabajoIncremento stay editable.
                    ' IDTrabajoIncremento is also the column whose click opens the increment
                    ' search.
                    If Nz(.Value("TipoIncremento"), Nothing) = enumSiNo.Si Then
                        If e.Column.Key <> "Secuencia" And e.Column.Key <> "IDTrabajoIncremento" Then
                            e.Cancel = True
                            .Columns.Item(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        End If
                    Else
                        Select Case e.Column.Key
                            ' TipoIncremento and CodTrabajo can be set only while Row is -1, the
                            ' position of the record being added. For CodTrabajo the ellipsis
                            ' button is shown only in that case, so an existing row cannot move to
                            ' another work line.
                            Case "TipoIncremento" : If .Row <> -1 Then e.Cancel = True
                            Case "CodTrabajo"
                                If .Row <> -1 Then
                                    e.Cancel = True
                                    .Columns.Item("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                                Else
                                    .Columns.Item("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                                End If
                            ' Hours are editable only on rows flagged Manual. Because Manual
                            ' defaults to False on focus, new rows keep their hours locked until
                            ' that flag is set.
                            Case "HorasPresupMOD" : If Not .Value("Manual") Then e.Cancel = True
                        End Select
                    End If
                Else
                    e.Cancel = True
                    .Columns.Item(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If

            End With
        End Sub

        ''' <summary>
        ''' The outer filter and the Or group are combined, which gives IDPresup = current budget
        ''' AND (TipoLinea = Trabajo OR TipoLinea = LineaIncremento). These are the same two line
        ''' types that GotFocus accepts as a default source.
        ''' </summary>
        Protected Overridable Sub GridMOD_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMOD.AdvSearchSetPredefinedFilter
            With GridMOD
                Select Case e.Key
                    Case "CodTrabajo"
                        e.Filter.Add("IDPresup", FilterOperator.Equal, Me.CurrentRow("IdPresup"))
                        Dim uniF As New Filter(FilterUnionOperator.Or)
                        uniF.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Trabajo)
                        uniF.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.LineaIncremento)
                        e.Filter.Add(uniF)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' For IDCategoria, the event is marked handled without being cancelled, so a value missing
        ''' from the list does not stop the edit.
        ''' </summary>
        Protected Overridable Sub GridMOD_AdvSearchNotInList(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchNotInListEventArgs) Handles GridMOD.AdvSearchNotInList
            With GridMOD
                Select Case e.Key
                    Case "IDCategoria"
                        e.Handled = True
                        e.Cancel = False
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Runs after each add, delete or update and re-sums the cost and sale amount columns over
        ''' the grid's rows. Each sum is passed through xRound with ObraPresupGeneral.mintRedondeoA
        ''' before it is written to the text boxes.
        ''' </summary>
        Protected Overridable Sub TotalesMod(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMOD.RecordAdded, GridMOD.RecordsDeleted, GridMOD.RecordUpdated
            With GridMOD
                Me.txtTotalMOD.Text = xRound(.GetTotal(.Columns("ImpPresupModA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
                Me.txtTotalMODVenta.Text = xRound(.GetTotal(.Columns("ImpPresupModVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
            End With
        End Sub

        Protected Overridable Sub GridMOD_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMOD.FormattingRow
            With GridMOD
                If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                    ' A null TipoIncremento becomes Nothing, which CBool reads as False, so only
                    ' flagged increment rows get the special formatting.
                    If CBool(Nz(e.Row.Cells("TipoIncremento").Value, Nothing)) Then
                        e.Row.RowStyle = .FormatStyles("IncrementoFormatStyle")
                        e.Row.Cells("IDTrabajoIncremento").ImageIndex = 8
                        ' Blanks the displayed text of every data column except the kept
                        ' identifying columns and the sale amount. Only Text changes and the cell
                        ' values stay as they are, so totals and saves still see them.
                        For Each DtCol As DataColumn In ndMOD.Data.Columns
                            If DtCol.ColumnName <> "Secuencia" And DtCol.ColumnName <> "CodTrabajo" And DtCol.ColumnName <> "DescCategoria" _
                             And DtCol.ColumnName <> "DescHora" And DtCol.ColumnName <> "TipoIncremento" And DtCol.ColumnName <> "IDTrabajoIncremento" _
                             And DtCol.ColumnName <> "ImpPresupModVentaA" Then
                                ' A data column can be missing from the grid layout, and this
                                ' check avoids addressing a cell that does not exist.
                                If e.Row.Table.Columns.Contains(DtCol.ColumnName) Then
                                    e.Row.Cells(DtCol.ColumnName).Text = String.Empty
                                End If
                            End If
                        Next
                    End If
                End If
            End With
        End Sub

        Protected Overridable Sub GridMOD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMOD.Click
            With GridMOD
                ' Only clicks that land on a cell or record are considered, so header or
                ' empty-area clicks do nothing.
                Select Case .HitTest
                    Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.Record
                        Dim colAux As Janus.Windows.GridEX.GridEXColumn
                        colAux = .ColumnFromPoint
                        If Not IsNothing(colAux) Then
                            Select Case colAux.Key
                                Case "IDTrabajoIncremento"
                                    ' Opens the increment search only on increment rows. Ordinary
                                    ' rows ignore clicks on this column.
                                    If CBool(.Value("TipoIncremento")) Then OpenSearchTipoIncremento()
                            End Select
                        End If
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Wired to all three radio buttons. CheckedChanged fires for both the button being cleared
        ''' and the one being set, so a single switch can run this handler twice.
        ''' </summary>
        Protected Overridable Sub CentrosChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPresupCentros.CheckedChanged, rbtPorNivelCentros.CheckedChanged, rbtPorMultinivelCentros.CheckedChanged
            ' Does nothing until dtTrabajos exists and has rows, so changing the mode before the
            ' work lines are loaded only changes the radio state.
            If Not IsNothing(Me.dtTrabajos) AndAlso Me.dtTrabajos.Rows.Count > 0 Then
                ' The centres filter panel is shown only in the per-level and multilevel modes.
                Me.pnlVerCentros.Visible = Me.rbtPorNivelCentros.Checked Or Me.rbtPorMultinivelCentros.Checked
                ' The blnChecked flag keeps CheckedAll and the tab refresh from running while it
                ' is set. The tab's click handler is then called directly so the work view is
                ' rebuilt for the new mode.
                If Not IsNothing(Me.CurrentData) AndAlso Not Me.blnChecked Then
                    Me.CheckedAll()
                    Me.TabTrabajos_Click(TabTrabajos, New EventArgs)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Mirrors GridMOD_GotFocus but uses rbtPorNivelCentros to decide. It seeds no hour
        ''' defaults, and it sets Manual and TipoIncremento after the work fields instead of before
        ''' them.
        ''' </summary>
        Protected Overridable Sub GridCentros_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentros.GotFocus
            With GridCentros
                .Columns.Item("IDPresup").DefaultValue = Me.CurrentRow("IDPresup")
                ' As in GridMOD, a null TipoLinea counts as 0 and falls through to clearing the
                ' work defaults.
                If Me.rbtPorNivelCentros.Checked AndAlso Not drTrabajos Is Nothing AndAlso (Nz(drTrabajos.Item("TipoLinea"), 0) = enumTipoLineaTrabajo.Trabajo Or Nz(drTrabajos.Item("TipoLinea"), 0) = enumTipoLineaTrabajo.LineaIncremento) Then
                    If Length(drTrabajos.Item("IDTrabajoPresup")) > 0 Then
                        .Columns.Item("IDTrabajoPresup").DefaultValue = drTrabajos.Item("IDTrabajoPresup")
                    End If
                    If Length(drTrabajos.Item("CodTrabajo")) > 0 Then
                        .Columns.Item("CodTrabajo").DefaultValue = drTrabajos.Item("CodTrabajo")
                    End If
                    If Length(drTrabajos.Item("QPresup")) > 0 Then
                        .Columns.Item("QPresupTrabajo").DefaultValue = drTrabajos.Item("QPresup")
                    End If
                Else
                    ' Clearing here keeps a centre row from inheriting a work line when the
                    ' per-level option is off.
                    .Columns.Item("IDTrabajoPresup").DefaultValue = DBNull.Value
                    .Columns.Item("CodTrabajo").DefaultValue = DBNull.Value
                    .Columns.Item("QPresupTrabajo").DefaultValue = DBNull.Value
                End If
                .Columns.Item("Manual").DefaultValue = False
                .Columns.Item("TipoIncremento").DefaultValue = 0
            End With
        End Sub

        ''' <summary>
        ''' Same mandatory work-code rule as GridMOD, skipped when the grid is empty.
        ''' </summary>
        Protected Overridable Sub GridCentros_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCentros.UpdatingRecord
            If Me.GridCentros.RowCount > 0 Then
                If Length(Me.GridCentros.Value("CodTrabajo")) = 0 Then
                    e.Cancel = True
                    UI.ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Same add validation as GridMOD. Increment rows are checked by ValidaADDIncrementos
        ''' against GridCentros, and its result becomes Cancel.
        ''' </summary>
        Protected Overridable Sub GridCentros_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCentros.AddingRecord

            If Length(GridCentros.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                UI.ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            ElseIf GridCentros.Value("TipoIncremento") Then
                e.Cancel = ValidaADDIncrementos(GridCentros)
            End If

        End Sub

        ''' <summary>
        ''' Same locking rules as GridMOD, except that the hours column gated by Manual is
        ''' HorasPresupCentro.
        ''' </summary>
        Protected Overridable Sub GridCentros_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCentros.EditingCell
            With GridCentros
                If Me.cbxEstado.Value <> enumopcEstado.Confirmado AndAlso Me.cbxEstado.Value <> enumopcEstado.Aceptado Then
                    If Nz(.Value("TipoIncremento"), Nothing) = enumSiNo.Si Then
                        If e.Column.Key <> "Secuencia" And e.Column.Key <> "IDTrabajoIncremento" Then
                            e.Cancel = True
                            .Columns.Item(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        End If
                    Else
                        Select Case e.Column.Key
                            ' Only the record being added, at Row -1, may set TipoIncremento or
                            ' CodTrabajo.
                            Case "TipoIncremento" : If .Row <> -1 Then e.Cancel = True
                            Case "CodTrabajo"
                                If .Row <> -1 Then
                                    e.Cancel = True
                                    .Columns.Item("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                                Else
                                    .Columns.Item("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                                End If
                            Case "HorasPresupCentro" : If Not .Value("Manual") Then e.Cancel = True
                        End Select
                    End If
                Else
                    e.Cancel = True
                    .Columns.Item(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            End With
        End Sub

        ''' <summary>
        ''' Restricts the centre grid's work search to the current budget's Trabajo and
        ''' LineaIncremento lines, using the same And/Or filter as GridMOD.
        ''' </summary>
        Protected Overridable Sub GridCentros_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCentros.AdvSearchSetPredefinedFilter
            With GridCentros
                Select Case e.Key
                    Case "CodTrabajo"
                        e.Filter.Add("IDPresup", FilterOperator.Equal, Me.CurrentRow("IdPresup"))
                        Dim uniF As New Filter(FilterUnionOperator.Or)
                        uniF.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Trabajo)
                        uniF.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.LineaIncremento)
                        e.Filter.Add(uniF)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' For IDCentro, the event is marked handled without being cancelled, so a centre missing
        ''' from the list does not stop the edit.
        ''' </summary>
        Protected Overridable Sub GridCentros_AdvSearchNotInList(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchNotInListEventArgs) Handles GridCentros.AdvSearchNotInList
            With GridCentros
                Select Case e.Key
                    Case "IDCentro"
                        e.Handled = True
                        e.Cancel = False
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Re-sums the centre cost and sale columns after each change, rounded with the same
        ''' ObraPresupGeneral.mintRedondeoA setting as the GridMOD totals.
        ''' </summary>
        Protected Overridable Sub TotalesCentros(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentros.RecordAdded, GridCentros.RecordsDeleted, GridCentros.RecordUpdated
            With GridCentros
                Me.txtTotalCentros.Text = xRound(.GetTotal(.Columns("ImpPresupCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
                Me.txtTotalCentrosVenta.Text = xRound(.GetTotal(.Columns("ImpPresupCentroVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
            End With
        End Sub

        Protected Overridable Sub GridCentros_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCentros.FormattingRow
            With GridCentros
                If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                    If CBool(Nz(e.Row.Cells("TipoIncremento").Value, Nothing)) Then
                        e.Row.RowStyle = .FormatStyles("IncrementoFormatStyle")
                        e.Row.Cells("IDTrabajoIncremento").ImageIndex = 8
                        ' Increment rows in the centre grid keep Secuencia, CodTrabajo,
                        ' DescCentro, TipoIncremento, IDTrabajoIncremento and the centre sale
                        ' amount visible. All other grid cells show blank text.
                        For Each DtCol As DataColumn In ndCentros.Data.Columns
                            If DtCol.ColumnName <> "Secuencia" And DtCol.ColumnName <> "CodTrabajo" And DtCol.ColumnName <> "DescCentro" _
                             And DtCol.ColumnName <> "TipoIncremento" And DtCol.ColumnName <> "IDTrabajoIncremento" _
                             And DtCol.ColumnName <> "ImpPresupCentroVentaA" Then
                                If e.Row.Table.Columns.Contains(DtCol.ColumnName) Then
                                    e.Row.Cells(DtCol.ColumnName).Text = String.Empty
                                End If
                            End If
                        Next
                    End If
                End If
            End With
        End Sub


    End Class
End Namespace
