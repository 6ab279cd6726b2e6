' Drives the order-line grid of the sales order form. EditingCell decides cell by cell whether a
' line may be edited and which editor or button it shows. F4 and column buttons open the price
' tracking text or the offer search, and Ctrl+C / Ctrl+V copy whole lines through the shared
' buffer mdtLineasCopiadas. UpdatingRecord lets a save through only when ValidarUpdate approves
' the line. After an update or delete, the line filter is reapplied and the line order recomputed.
' Option Compare Text makes every string comparison here, including column keys in Select Case,
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoPedidoVenta
    Inherits SimpleMnto
#Region "Declaraciones - PVL"

#End Region

#Region "Métodos Grid PVL"

#Region "Eventos Grid PVL"

    ''' <summary>
    ''' The checks run in a fixed order: line state first, then the column's own rules, then a final
    ''' override for IDArticulo and RefCliente. Setting e.Cancel blocks the edit, and ButtonStyle
    ''' hides or shows the cell button.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles gridLineaPedido.EditingCell
        Dim oColumn As Janus.Windows.GridEX.GridEXColumn = Me.gridLineaPedido.Columns(e.Column.Index)
        With Me.gridLineaPedido
            ' A finished line is fully read-only, and so is a gift line that came from a promotion
            ' (Regalo true with a non-empty IDPromocion).
            If CBool(.Value("Estado") = enumpvlEstado.Finalizada) OrElse (CBool(.Value("Regalo")) AndAlso (Engine.Global.Length(.Value("IDPromocion")) > 0)) Then
                e.Cancel = True
                oColumn.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            ElseIf CBool(.Value("Estado") = enumpvlEstado.ParcialEntregado) AndAlso e.Column.Key <> "Estado" Then
                e.Cancel = True
                oColumn.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            Else
                Select Case e.Column.Key
                    Case "PreparadoExp", "Regalo"
                        oColumn.EditType = Janus.Windows.GridEX.EditType.CheckBox
                    ' An empty branch leaves the column editable with its current editor settings.
                    Case "RefCliente", "IDTipoIva"

                    Case "IDAlmacen", "IDUdMedida", "IDTipoLinea", "IDTipoIVA", "CContable", "IDCentroGestion", "IDUDExpedicion"
                        oColumn.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    ' These cells cannot be typed into, but their button stays visible so they can
                    ' be opened through ColumnButtonClick or F4.
                    Case "NumOferta", "SeguimientoTarifa"
                        e.Cancel = True
                        oColumn.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                    Case "DescArticulo", "DescRefCliente"

                    Case "QPedida", "QInterna", "UdValoracion", "Precio", "Dto1", "Dto2", "Dto3", "PedidoCliente", "Revision", _
                        "Muelle", "PuntoDescarga", "PedidoVentaOrigen", "IDOrdenLinea", "QInterna2", "Dto", _
                        "DtoProntoPago", "PrecioCosteA", "PrecioCosteB"
                        oColumn.EditType = Janus.Windows.GridEX.EditType.TextBox
                    Case "FechaEntrega", "FechaPreparacion"
                        oColumn.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                    Case "Prioridad", "Estado"
                        oColumn.EditType = Janus.Windows.GridEX.EditType.DropDownList
                    Case "IDUDInterna", "IDUDInterna2"
                        e.Cancel = True
                        oColumn.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Case "IDArticulo"
                        ' Row -1 is the grid's new-row position, so the article can only be chosen
                        ' while a line is being created.
                        If .Row = -1 Then
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                            e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                        Else
                            e.Cancel = True
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        End If
                    Case "Factor"
                        e.Cancel = True
                    ' Any column not listed above is read-only.
                    Case Else
                        e.Cancel = True
                End Select
            End If

            ' This runs after the branches above and overrides them. For example, RefCliente,
            ' which its empty Case leaves editable, is still blocked on an existing row.
            If (e.Column.Key = "IDArticulo" OrElse e.Column.Key = "RefCliente") AndAlso Not .Row = -1 Then
                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                e.Cancel = True
            End If

        End With
    End Sub


    ''' <summary>
    ''' F4 opens detail for the current column, Ctrl+C buffers whole lines, and Ctrl+V copies the
    ''' buffered lines into the current order.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridLineaPedido.KeyDown
        Dim grid As Grid = Me.gridLineaPedido
        Select Case e.KeyData
            Case Keys.F4
                ' The current column position is matched against each column's position, so F4 on
                ' any other column does nothing.
                Select Case grid.Col
                    Case grid.Columns("SeguimientoTarifa").Position
                        ' Concatenating with String.Empty turns the cell value into the String the
                        ' dialog expects.
                        CargarSeguimientoTarifa(grid.Value(grid.Columns("SeguimientoTarifa").Position) & String.Empty, grid.Columns("SeguimientoTarifa").Caption)
                    Case grid.Columns("NumOferta").Position
                        Me.CargarSearchOfertaComercialDetalle()
                End Select

            Case Keys.Control Or Keys.C
                ' A negative Col means whole rows are selected rather than a cell. The buffer
                ' takes the schema of SelectedRows on first use, and later copies append to it, so
                ' rows pile up until a paste clears it.
                If grid.Col < 0 Then
                    For Each ROw As DataRow In grid.SelectedRows.Rows
                        If mdtLineasCopiadas Is Nothing Then mdtLineasCopiadas = grid.SelectedRows.Clone
                        mdtLineasCopiadas.Rows.Add(ROw.ItemArray)
                    Next
                End If
            Case Keys.Control Or Keys.V
                ' Pasting only works while the form is adding a new order.
                If RecordsState = Engine.UI.RecordsState.AddingRecord Then
                    If grid.Col < 0 Then
                        If mdtLineasCopiadas IsNot Nothing AndAlso mdtLineasCopiadas.Rows.Count > 0 Then
                            ' Only the IDLineaPedido of each buffered row is handed to the copy
                            ' process.
                            Dim lstID As New List(Of Object)
                            For Each ROw As DataRow In mdtLineasCopiadas.Rows
                                lstID.Add(ROw("IDLineaPedido"))
                            Next
                            ' The lines are written into the order the database holds, so the
                            ' new order is saved first, as the toolbar's Ok saves it.
                            UpdateChanges()
                            Dim objDtCopiaLineas As New Business.Negocio.ProcesoCopiaLineas.dataCopiaLineas(lstID, CStr(Me.CurrentRow("IDPedido")), grid.RowCount, grid.EntityName)
                            ExpertisApp.ExecuteTask(Of ProcesoCopiaLineas.dataCopiaLineas)(AddressOf Business.Negocio.ProcesoCopiaLineas.Copiar, objDtCopiaLineas)
                            ' The buffer is emptied so the same lines are not pasted twice, and
                            ' the requery reloads the grid so the copied lines appear.
                            mdtLineasCopiadas = Nothing
                            Requery.InvokeOnClick()
                        End If
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Does the same as F4, but dispatches on the clicked column's index instead of the current
    ''' position.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridLineaPedido.ColumnButtonClick
        Dim grid As Grid = Me.gridLineaPedido
        Select Case e.Column.Index
            Case grid.Columns("NumOferta").Index
                CargarSearchOfertaComercialDetalle()
            Case grid.Columns("SeguimientoTarifa").Index
                CargarSeguimientoTarifa(grid.Value(e.Column.Index) & String.Empty, grid.Columns(e.Column.Index).Caption)
        End Select

    End Sub

    ''' <summary>
    ''' Shows the text in a modal, read-only dialog and disposes of it once the dialog closes.
    ''' </summary>
    Protected Overridable Sub CargarSeguimientoTarifa(ByVal strTexto As String, ByVal strLabel As String)
        Dim objFrmSeguimientoTarifa As New CommonClasses.FormularioTexto

        objFrmSeguimientoTarifa.Text = strLabel
        objFrmSeguimientoTarifa.SoloLectura = True
        objFrmSeguimientoTarifa.Texto = strTexto
        objFrmSeguimientoTarifa.ShowDialog()
        objFrmSeguimientoTarifa.Dispose()

    End Sub

    ''' <summary>
    ''' Each check shows its message and leaves through Exit Function, which returns False because
    ''' the function's return value was never set. The line passes only when every check passes.
    ''' AddingRecord sets how many other matching promotion lines are tolerated.
    ''' </summary>
    Protected Overridable Function ValidarUpdate(ByVal AddingRecord As Boolean) As Boolean
        Dim ResultadoValidacion As Boolean = False

        With Me.gridLineaPedido
            If Engine.Global.Length(.Value("IdArticulo")) = 0 Then ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.") : Exit Function
            If Engine.Global.Length(.Value("DescArticulo")) = 0 Then ExpertisApp.GenerateMessage("La descripción del Artículo es obligatoria") : Exit Function
            ' A non-numeric or zero quantity is rejected; a negative quantity gets through.
            If Not IsNumeric(.Value("QPedida")) OrElse .Value("QPedida") = 0 Then
                Dim Mensaje As String = "Cantidad no válida."
                ExpertisApp.GenerateMessage(Mensaje, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
                Exit Function
            End If
            If Engine.Global.Length(.Value("FechaEntrega")) = 0 Then ExpertisApp.GenerateMessage("La Fecha de Entrega es un campo obligatorio.") : Exit Function
            If Engine.Global.Length(.Value("IDAlmacen")) = 0 Then ExpertisApp.GenerateMessage("El Almacén es un dato obligatorio.") : Exit Function
            If Engine.Global.Length(.Value("IDTipoIva")) = 0 Then ExpertisApp.GenerateMessage("El Tipo IVA es un dato obligatorio.") : Exit Function
            If Engine.Global.Length(.Value("Precio")) = 0 Then ExpertisApp.GenerateMessage("Precio no válido") : Exit Function
            ' The preparation date may not be earlier than the notice date. The next check also
            ' rejects a preparation date when no notice date is given, using the same message.
            If (Engine.Global.Length(Me.cbxFechaAviso.Value) > 0) And (Engine.Global.Length(.Value("FechaPreparacion")) > 0) _
             AndAlso (.Value("FechaPreparacion") < Me.cbxFechaAviso.Value) Then ExpertisApp.GenerateMessage("La fecha de preparación es menor que la de aviso", MessageBoxButtons.OK, MessageBoxIcon.Stop) : Exit Function
            If (Engine.Global.Length(Me.cbxFechaAviso.Value) = 0) And (Engine.Global.Length(.Value("FechaPreparacion")) > 0) Then ExpertisApp.GenerateMessage("La fecha de preparación es menor que la de aviso", MessageBoxButtons.OK, MessageBoxIcon.Stop) : Exit Function
            ' Valuation unit and conversion factor must be greater than zero.
            If (.Value("UdValoracion") <= 0) Then ExpertisApp.GenerateMessage("Valor no válido.") : Exit Function
            If (.Value("Factor") <= 0) Then ExpertisApp.GenerateMessage("El Factor de conversión no es válido") : Exit Function
            ' A zero price on a non-gift line only warns and still counts as valid. Nz treats a
            ' null Regalo as False.
            If (CBool(.Value("Precio") = 0) AndAlso Not Engine.Global.Nz(.Value("Regalo"), False)) Then
                ExpertisApp.GenerateMessage("El precio es 0, seleccione el tipo de línea correspondiente")
                ResultadoValidacion = True
            Else
                ResultadoValidacion = True
            End If

            If ResultadoValidacion AndAlso Engine.Global.Length(.Value("IDPromocion")) > 0 Then
                ' Filtering works on a copy so the grid's own view is left unchanged.
                Dim dvLineas As New DataView(CType(.DataSource, DataTable).Copy)
                Dim objFiltro As New Filter
                objFiltro.Add(New StringFilterItem("IDPromocion", .Value("IDPromocion")))
                objFiltro.Add(New StringFilterItem("IdArticulo", .Value("IdArticulo")))
                objFiltro.Add(New BooleanFilterItem("Regalo", False))
                dvLineas.RowFilter = objFiltro.Compose(New AdoFilterComposer)
                Dim intMaxLineas As Integer
                ' On an edit, the line itself is already in the data, so one match is allowed. For
                ' example, two non-gift lines with the same promotion and article give a count of
                ' 2, which is more than 1, so the save is rejected.
                If AddingRecord Then
                    intMaxLineas = 0
                Else
                    intMaxLineas = 1
                End If
                If dvLineas.Count > intMaxLineas Then
                    ExpertisApp.GenerateMessage("No se puede promocionar dos veces el mismo Artículo en un mismo Pedido.")
                    ResultadoValidacion = False
                Else
                    ResultadoValidacion = True
                End If
            End If

        End With

        Return ResultadoValidacion
    End Function

#Region "Evento Update y Delete"
    Protected Overridable Sub gridLineaPedido_UpdatingRecord(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridLineaPedido.UpdatingRecord
        ' Cancelling keeps the row in edit mode, so the user can correct it.
        e.Cancel = Not ValidarUpdate(False)
    End Sub

    Protected Overridable Sub gridLineaPedido_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridLineaPedido.RecordUpdated
        With Me.gridLineaPedido
            ' Reapplies the order's line filter to the default view, then passes the data through
            ' TratarOrdenesLinea on IDOrdenLinea and rebinds the result.
            CType(.DataSource, DataTable).DefaultView.RowFilter = FiltroLineasDePedido.Compose(New AdoFilterComposer)
            .DataSource = CommonClasses.CommonMembers.TratarOrdenesLinea(.DataSource, "IDOrdenLinea", False)
        End With
    End Sub

    Protected Overridable Sub gridLineaPedido_RecordsDeleted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridLineaPedido.RecordsDeleted
        ' A deletion triggers the same refresh as an update.
        Me.gridLineaPedido_RecordUpdated(Me.gridLineaPedido, New System.EventArgs)
    End Sub
#End Region

    Protected Overridable Sub gridLineaPedido_AdvSearchSelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles gridLineaPedido.AdvSearchSelectionChanged
        ' Only a RefCliente search counts. The IDArticulo of the first selected row is kept in
        ' MIDArticuloRef, and an empty selection leaves it unchanged.
        If e.Key = "RefCliente" Then
            If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
                Me.MIDArticuloRef = e.Selected.Rows(0).Item("IDArticulo")
            End If
        End If
    End Sub

#End Region

#End Region

End Class
