' Handles events for two planned-cost grids on the works form, GridMODPrev and GridCentrosPrev,
' which follow nearly the same rules. EditingCell decides which cells may be edited from the row's
' TipoIncremento flag, the job's billing type and the Manual flag. FormattingRow blanks most cells
' of increment rows. The CodTrabajo advanced search is limited to the current obra and to know-how
' or Trabajos lines. After every add, update or delete, the four shared total text boxes are
' recomputed, so the grid changed last sets the totals shown. Option Compare Text makes the string
' comparisons on column keys and names case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Obra

Partial Public Class MntoObras
    Inherits SimpleMnto

    ''' <summary>
    ''' Runs before a cell enters edit mode, and setting e.Cancel keeps the cell read-only.
    ''' Increment rows and ordinary rows follow separate rules.
    ''' </summary>
    Protected Overridable Sub GridMODPrev_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMODPrev.EditingCell
        With Me.GridMODPrev
            ' On an increment row only Secuencia and IDTrabajoIncremento stay editable.
            ' ButtonStyle is a column property, so hiding the button affects that column in every
            ' row, not only this one.
            If Nz(.Value("TipoIncremento"), Nothing) = enumSiNo.Si Then
                If (e.Column.Key <> "Secuencia" And e.Column.Key <> "IDTrabajoIncremento") Then
                    e.Cancel = True
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else

                Select Case e.Column.Key
                    Case "TipoIncremento"   ' Bloqueamos la edición del tipo de incremento.
                        ' TipoIncremento can be set only while the grid's Row is -1, so the flag
                        ' is chosen once and locked for any other row position.
                        If .Row <> -1 Then e.Cancel = True
                    Case "Facturable"
                        ' Facturable needs both a client on the current obra and a job on the row.
                        ' With both present, ValidarTipoFacturacionTrabajo must confirm that the
                        ' job uses Precio_cerrado billing before the checkbox editor is enabled.
                        If Length(Me.CurrentRow.Item("IDCliente")) = 0 OrElse Length(Me.GridMODPrev.Value("IDTrabajo")) = 0 Then
                            e.Cancel = True
                        Else
                            If Me.ValidarTipoFacturacionTrabajo(CType(.Value("IDTrabajo"), Integer), enumotTipoFacturacion.Precio_cerrado) Then
                                .Columns("Facturable").EditType = Janus.Windows.GridEX.EditType.CheckBox
                            Else
                                e.Cancel = True
                            End If
                        End If
                    Case "CodTrabajo" 'Bloqueamos y desbloqueamos el buton si esta la fila en modo de edicion o nuevo registro
                        ' Once a row at a real position has a CodTrabajo, the code is frozen and
                        ' its lookup button hidden. A row with no code yet gets the button back so
                        ' a job can be picked.
                        If (.Row <> -1 AndAlso Length(.Value("CodTrabajo")) > 0) Then
                            e.Cancel = True
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Else
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                        End If
                    Case "HorasPrevMOD"
                        ' Planned hours are typed by hand only when the row's Manual flag is true.
                        ' Otherwise the value is left to whatever fills it elsewhere.
                        If Not CBool(.Value("Manual")) Then
                            e.Cancel = True
                        End If
                End Select
            End If
        End With
    End Sub
    ' Se informa la obra al Form de Búsqueda 
    Protected Overridable Sub GridMODPrev_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMODPrev.AdvSearchSetPredefinedFilter
        ' Filters the CodTrabajo search to jobs of the obra on the current record. The two
        ' TipoLinea conditions sit in their own Or group, so a line passes if it is either
        ' know_how or Trabajos, and the obra condition applies alongside that group.
        Dim fldr As Filter
        Select Case e.Key
            Case "CodTrabajo"
                e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"), FilterType.Numeric)
                fldr = New Filter(FilterUnionOperator.Or)
                ' Solo se cargarán know how o trabajos.
                fldr.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.know_how, FilterType.Numeric)
                fldr.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Trabajos, FilterType.Numeric)
                e.Filter.Add(fldr)
        End Select
    End Sub
    ''' <summary>
    ''' For data rows flagged as increments, applies IncrementoFormatStyle and the first image on
    ''' IDTrabajoIncremento. It then clears the shown text of every other column so only the
    ''' identifying and sale-amount cells remain visible.
    ''' </summary>
    Protected Overridable Sub GridMODPrev_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMODPrev.FormattingRow
        With Me.GridMODPrev
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                If Nz(e.Row.Cells("TipoIncremento").Value, Nothing) Then
                    e.Row.RowStyle = Me.GridMODPrev.FormatStyles.Item("IncrementoFormatStyle")
                    e.Row.Cells("IDTrabajoIncremento").ImageIndex = 0
                    ' Walks the columns of ndMOD's data table rather than the grid's. The Contains
                    ' check skips data columns that the grid table does not have, which would
                    ' otherwise fail on the Cells lookup. Only display text is cleared; the
                    ' underlying values stay.
                    For Each oColumn As DataColumn In Me.ndMOD.Data.Columns
                        If oColumn.ColumnName <> "Secuencia" And oColumn.ColumnName <> "CodTrabajo" And oColumn.ColumnName <> "DescCategoria" And oColumn.ColumnName <> "DesHora" And _
                            oColumn.ColumnName <> "TipoIncremento" And oColumn.ColumnName <> "IDTrabajoIncremento" And oColumn.ColumnName <> "ImpPrevModVentaA" Then
                            If e.Row.Table.Columns.Contains(oColumn.ColumnName) Then e.Row.Cells(oColumn.ColumnName).Text = String.Empty
                        End If
                    Next
                End If
            End If
        End With
    End Sub
    Protected Overridable Sub TotalesModPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODPrev.RecordUpdated, GridMODPrev.RecordAdded, GridMODPrev.RecordsDeleted
        With Me.GridMODPrev
            ' Each total is the grid's Sum aggregate of one amount column, converted to Double and
            ' passed through xRound with mintRedondeoA. TotalesCentrosPrevisto writes the same
            ' four text boxes.
            Me.txtTotalPrev.Value = xRound(CType(.GetTotal(.Columns("ImpPrevModA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = xRound(CType(.GetTotal(.Columns("ImpPrevModVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalReal.Value = xRound(CType(.GetTotal(.Columns("ImpRealModA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalFacturado.Value = xRound(CType(.GetTotal(.Columns("ImpFactModA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub
    ''' <summary>
    ''' On a right click, shows the open-categories command only when the current row has an
    ''' IDCategoria. The RowCount check avoids reading Value from an empty grid.
    ''' </summary>
    Protected Overridable Sub GridMODPrevl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMODPrev.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not (IsNothing(Me.GridMODPrev)) AndAlso Me.GridMODPrev.RowCount > 0 Then
                If Length(Me.GridMODPrev.Value("IDCategoria")) > 0 Then
                    Me.GridMODPrev.UiCommandManager1.Commands(cnABRIRCATEGORIAS).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.GridMODPrev.UiCommandManager1.Commands(cnABRIRCATEGORIAS).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets column defaults each time the grid gets focus, so a new row typed afterwards starts
    ''' with the current obra, an unbilled pending state, and Facturable and Manual off.
    ''' </summary>
    Protected Overridable Sub GridCentrosPrev_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentrosPrev.GotFocus

        With Me.GridCentrosPrev
            .Columns("IDObra").DefaultValue = Me.CurrentRow.Item("IDObra")
            .Columns("EstadoFactura").DefaultValue = enumocenEstadoFactura.NoFacturada
            .Columns("Estado").DefaultValue = enumocenEstado.Pendiente
            .Columns("Facturable").DefaultValue = False
            .Columns("Manual").DefaultValue = False
            ' Job defaults come from drTrabajos only when rbtPorNivelPrev is checked and that row
            ' is a know_how or Trabajos line. For example, a null TipoLinea becomes 0 through Nz
            ' and matches neither, so the job defaults are cleared instead.
            If Me.rbtPorNivelPrev.Checked AndAlso Not IsNothing(Me.drTrabajos) AndAlso _
              ((Nz(Me.drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.know_how) Or (Nz(Me.drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Trabajos)) Then
                If Length(Me.drTrabajos("IDTrabajo")) > 0 Then .Columns("IDTrabajo").DefaultValue = Me.drTrabajos("IDTrabajo")
                If Length(Me.drTrabajos("CodTrabajo")) > 0 Then .Columns("CodTrabajo").DefaultValue = Me.drTrabajos("CodTrabajo")
                If Length(Me.drTrabajos("QPrev")) > 0 Then .Columns("QPrevTrabajo").DefaultValue = Me.drTrabajos("QPrev")
                ' Facturable keeps the False set above unless the selected job has a value and
                ' uses Precio_cerrado billing, in which case the job's own flag is copied.
                If Length(Me.drTrabajos("Facturable")) > 0 AndAlso Me.drTrabajos("TipoFacturacion") = enumotTipoFacturacion.Precio_cerrado Then
                    .Columns("Facturable").DefaultValue = Me.drTrabajos("Facturable")
                End If
            Else
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
                .Columns("QPrevTrabajo").DefaultValue = DBNull.Value
            End If
            ' New rows always start as non-increment rows, whatever branch ran above.
            .Columns("TipoIncremento").DefaultValue = enumSiNo.No
        End With

    End Sub
    ''' <summary>
    ''' Acts only when the click lands on a cell or record row of a positioned row. A click in the
    ''' Vencimiento column opens the due-dates form, and a click in IDTrabajoIncremento opens the
    ''' increment-type search, but only on increment rows.
    ''' </summary>
    Protected Overridable Sub GridCentrosPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentrosPrev.Click
        With Me.GridCentrosPrev
            If .Row <> -1 Then
                Select Case .HitTest()
                    Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.RecordRow
                        Dim Col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                        If Not IsNothing(Col) Then
                            Select Case Col.Key
                                Case "Vencimiento"
                                    Me.CargarFormVencimientos()
                                Case "IDTrabajoIncremento"
                                    If .Value("TipoIncremento") Then Me.OpenSearchTipoIncremento()
                            End Select
                        End If
                End Select
            End If
        End With
    End Sub
    Protected Overridable Sub GridCentrosPrev_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCentrosPrev.EditingCell
        With Me.GridCentrosPrev
            ' Same editing rules as GridMODPrev_EditingCell, with HorasPrevCentro as the hours column.
            If Nz(.Value("TipoIncremento"), Nothing) = enumSiNo.Si Then
                If (e.Column.Key <> "Secuencia" And e.Column.Key <> "IDTrabajoIncremento") Then
                    e.Cancel = True
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else

                Select Case e.Column.Key
                    Case "TipoIncremento"   ' Bloqueamos la edición del tipo de incremento.
                        If .Row <> -1 Then e.Cancel = True
                    Case "Facturable"
                        If Length(Me.CurrentRow.Item("IDCliente")) = 0 OrElse Length(Me.GridCentrosPrev.Value("IDTrabajo")) = 0 Then
                            e.Cancel = True
                        Else
                            If Me.ValidarTipoFacturacionTrabajo(CType(.Value("IDTrabajo"), Integer), enumotTipoFacturacion.Precio_cerrado) Then
                                .Columns("Facturable").EditType = Janus.Windows.GridEX.EditType.CheckBox
                            Else
                                e.Cancel = True
                            End If
                        End If
                    Case "CodTrabajo" 'Bloqueamos y desbloqueamos el buton si esta la fila en modo de edicion o nuevo registro
                        If (.Row <> -1 AndAlso Length(.Value("CodTrabajo")) > 0) Then
                            e.Cancel = True
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Else
                            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                        End If
                    ' HorasPrevCentro plays the role of HorasPrevMOD here. Manual is used directly
                    ' as the condition rather than through CBool.
                    Case "HorasPrevCentro"
                        If Not .Value("Manual") Then
                            e.Cancel = True
                        End If
                End Select
            End If
        End With
    End Sub
    ''' <summary>
    ''' Refuses to add a row without a job and shows a warning. For increment rows the result of
    ''' ValidaADDIncrementos becomes the cancel flag, so a True from it blocks the insert.
    ''' </summary>
    Protected Overridable Sub GridCentrosPrev_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCentrosPrev.AddingRecord
        If Length(Me.GridCentrosPrev.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf CBool(Me.GridCentrosPrev.Value("TipoIncremento")) Then
            e.Cancel = Me.ValidaADDIncrementos(Me.GridCentrosPrev)
        End If
    End Sub
    ''' <summary>
    ''' On update only the job requirement is checked. The increment validation applied on add is
    ''' not repeated, and the check is skipped when the grid has no rows.
    ''' </summary>
    Protected Overridable Sub GridCentrosPrev_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCentrosPrev.UpdatingRecord
        If Me.GridCentrosPrev.RowCount > 0 Then
            If Length(Me.GridCentrosPrev.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    ' Se informa la obra al Form de Búsqueda 
    Protected Overridable Sub GridCentrosPrev_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCentrosPrev.AdvSearchSetPredefinedFilter
        Dim fldr As Filter
        Select Case e.Key
            Case "CodTrabajo"
                e.Filter.Add("IdObra", FilterOperator.Equal, CurrentRow("IDObra"), FilterType.Numeric)
                fldr = New Filter(FilterUnionOperator.Or)
                ' Solo se cargarán know how o trabajos.
                fldr.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.know_how, FilterType.Numeric)
                fldr.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Trabajos, FilterType.Numeric)
                e.Filter.Add(fldr)
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors the GridMODPrev formatting but iterates ndCentros columns. The visible set differs:
    ''' DescCentro and ImpPrevCentroVentaA stay shown instead of DescCategoria, DesHora and
    ''' ImpPrevModVentaA.
    ''' </summary>
    Protected Overridable Sub GridCentrosPrev_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCentrosPrev.FormattingRow
        With Me.GridCentrosPrev
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                If Nz(e.Row.Cells("TipoIncremento").Value, Nothing) Then
                    e.Row.RowStyle = Me.GridCentrosPrev.FormatStyles.Item("IncrementoFormatStyle")
                    e.Row.Cells("IDTrabajoIncremento").ImageIndex = 0
                    For Each oColumn As DataColumn In Me.ndCentros.Data.Columns
                        If oColumn.ColumnName <> "Secuencia" And oColumn.ColumnName <> "CodTrabajo" And oColumn.ColumnName <> "DescCentro" And _
                            oColumn.ColumnName <> "TipoIncremento" And oColumn.ColumnName <> "IDTrabajoIncremento" And oColumn.ColumnName <> "ImpPrevCentroVentaA" Then
                            If e.Row.Table.Columns.Contains(oColumn.ColumnName) Then e.Row.Cells(oColumn.ColumnName).Text = String.Empty
                        End If
                    Next
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sums the Centro amount columns into the same text boxes used by TotalesModPrevisto, so these
    ''' totals replace whatever that grid wrote last.
    ''' </summary>
    Protected Overridable Sub TotalesCentrosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentrosPrev.RecordUpdated, GridCentrosPrev.RecordAdded, GridCentrosPrev.RecordsDeleted
        With Me.GridCentrosPrev
            Me.txtTotalPrev.Value = xRound(CType(.GetTotal(.Columns("ImpPrevCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = xRound(CType(.GetTotal(.Columns("ImpPrevCentroVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalReal.Value = xRound(CType(.GetTotal(.Columns("ImpRealCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalFacturado.Value = xRound(CType(.GetTotal(.Columns("ImpFactCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub
End Class
