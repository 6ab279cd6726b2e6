' Handlers for the origin and destination operation grids that gate cell editing and react to
' article changes. Before an edit, EditingCellOperacionVino refreshes controls, fills the
' ArticuloVino dropdown from ObtenerVinoDeposito, and sets each column's button style and cancel
' flag from ClaseOperacion, CurrentRow and mblnRegistroGuardado. After an article change,
' VinoOrigenSeleccionado or VinoDestinoSeleccionado is called and the Ocupacion cell is refilled
' from GetOcupacion, which runs CalculoOcupacion through ExpertisApp.ExecuteTask. Option Compare
' Text makes every column-key and grid-name comparison here case-insensitive.
Option Compare Text

Imports System.windows.forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Bodega.BdgGeneral
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Eventos"

    ''' <summary>
    ''' Runs before each cell edit on either grid and can block it through e.Cancel. Column-specific
    ''' rules run first, then a PrepararOperacion pass that can only add a cancel and may override
    ''' the button style set earlier.
    ''' </summary>
    Protected Overridable Sub EditingCellOperacionVino(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)

        HabilitarControlesPorTipoOperacion()

        Dim tbl As DataTable, tblO As DataTable, registroGuardado As Boolean, tmpA As String()
        Dim key As String = e.Column.Key

        If key = "ArticuloPresente" Then
            ' The dropdown is cleared first, so a row with no IDDeposito or an empty result leaves
            ' it empty instead of keeping the previous tank's list.
            sender.DropDowns("ArticuloVino").DataSource = Nothing
            If Length(sender.Value("IDDeposito")) > 0 Then
                tbl = ObtenerVinoDeposito(sender.Value("IDDeposito"))
                If tbl.Rows.Count > 0 Then
                    sender.DropDowns("ArticuloVino").DataSource = tbl
                End If
            End If
        ElseIf key = "IDArticulo" Then
            ' Only the origin grid in PrepararOperacion is handled; in other grids and classes
            ' IDArticulo keeps its current settings.
            If sender.name = GrdOperacionOrigen.Name Then
                If Me.ClaseOperacion = BdgClaseOperacion.PrepararOperacion Then
                    sender.DropDowns("ArticuloVino").DataSource = Nothing
                    If Length(sender.Value("IDDeposito")) > 0 Then
                        tblO = ObtenerVinoDeposito(sender.Value("IDDeposito"))
                        If tblO.Rows.Count > 0 Then
                            sender.DropDowns("ArticuloVino").DataSource = tblO
                            ' For a newly added header row that has an NOperacionPlan, the first
                            ' edit attempt is cancelled while the column is still editable; lines
                            ' below then switch it to NoEdit, so a later attempt binds the
                            ' ArticuloVino dropdown instead.
                            If Length(Me.CurrentRow("NOperacionPlan")) > 0 And Me.CurrentRow.RowState = DataRowState.Added Then
                                If e.Column.EditType = Janus.Windows.GridEX.EditType.NoEdit Then
                                    sender.Columns("IDArticulo").DropDown = sender.DropDowns("ArticuloVino")
                                Else
                                    e.Cancel = True
                                End If
                            End If
                        End If
                    End If
                    ' Applied whenever the origin grid is in PrepararOperacion, even when the row
                    ' has no tank.
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoBorder
                    e.Column.EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
            End If
        ElseIf key = "IDDeposito" OrElse key = "Lote" Then

        ElseIf key = "IDBarrica" Then
            If sender.name <> Me.GrdOperacionOrigen.Name Then
            ' The button style is shared by all rows, so the lock is worked out for each row.
            ' The origin grid skips this block and is never cancelled here.
            registroGuardado = False
            If Not registroGuardado Then
                If sender.Row > -1 Then
                    ' The row's UsarBarricaComoLote flag is read only when sender.Row is above -1;
                    ' a null flag counts as False.
                    registroGuardado = CBool(Nz(sender.Value("UsarBarricaComoLote"), False))
                End If
                ' A null TipoDeposito becomes -1, so any row whose tank type is missing or not
                ' Barricas is locked. For example, TipoDeposito null gives -1, which is not
                ' Barricas, so the column shows NoBorder and the edit is cancelled.
                If Nz(sender.Value("TipoDeposito"), -1) <> TipoDeposito.Barricas Then
                    registroGuardado = True
                End If

                If registroGuardado Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoBorder
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
            End If
            ' Editing is cancelled whenever the cell counts as saved.
            e.Cancel = registroGuardado
            End If

        ElseIf key = "QDeposito" OrElse key = "Cantidad" OrElse key = "Litros" Then

        End If

        ' In PrepararOperacion the key columns of both grids are locked for rows above -1 once
        ' mblnRegistroGuardado is set. Otherwise they get an ellipsis button, except IDArticulo,
        ' whose style comes from the block above.
        Select Case ClaseOperacion
            Case BdgClaseOperacion.PrepararOperacion
                If sender.Name = Me.GrdOperacionDestino.Name Or sender.Name = Me.GrdOperacionOrigen.Name Then
                    tmpA = New String() {"IDDeposito", "IDArticulo", "NOrden", "Lote", "IDBarrica"}
                    If Array.IndexOf(tmpA, e.Column.Key) >= 0 Then
                        If (mblnRegistroGuardado AndAlso sender.Row > -1) Then
                            e.Cancel = True
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoBorder
                        Else
                            If e.Column.Key <> "IDArticulo" Then
                                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                            End If
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns 0 unless article, tank and unit are all non-empty; lot and barrel may be empty. A
    ''' DataRow takes priority over the grid's current row, and with neither given every string
    ''' stays Nothing, so the result is 0.
    ''' </summary>
    Protected Overridable Function GetOcupacion(ByVal IDVino As Guid, Optional ByVal g As Grid = Nothing, Optional ByVal row As DataRow = Nothing) As Double
        Dim dblRslt As Double
        Dim strRefArticulo As String
        Dim strIDDeposito As String
        Dim strIDUDMedida As String
        Dim strLote As String
        Dim strIDBarrica As String
        Dim objRslt As DataCalculoOcupacion

        If Not row Is Nothing Then
            ' Concatenating String.Empty turns each field into a string so Length can test it.
            strRefArticulo = row("IDArticulo") & String.Empty
            strIDDeposito = row("IDDeposito") & String.Empty
            strIDUDMedida = row("IDUDMedida") & String.Empty
            strLote = row("Lote") & String.Empty
            strIDBarrica = row("IDBarrica") & String.Empty
        ElseIf Not g Is Nothing Then
            strRefArticulo = g.GetValue("IDArticulo") & String.Empty
            strIDDeposito = g.GetValue("IDDeposito") & String.Empty
            strIDUDMedida = g.GetValue("IDUDMedida") & String.Empty
            strLote = g.GetValue("Lote") & String.Empty
            strIDBarrica = g.GetValue("IDBarrica") & String.Empty
        End If
        If Length(strRefArticulo) > 0 AndAlso Length(strIDDeposito) > 0 AndAlso Length(strIDUDMedida) > 0 Then
            objRslt = New DataCalculoOcupacion(strIDDeposito, strRefArticulo, strLote, strIDBarrica, strIDUDMedida, IDVino)
            ' The calculation runs through ExpertisApp.ExecuteTask with CalculoOcupacion and the
            ' packed DataCalculoOcupacion, and its Double result is returned.
            dblRslt = UI.ExpertisApp.ExecuteTask(Of DataCalculoOcupacion, Double)(AddressOf CalculoOcupacion, objRslt)
        End If
        Return dblRslt
    End Function

    ''' <summary>
    ''' Handles changes to IDArticulo and ArticuloPresente, choosing behaviour by grid name and, for
    ''' the origin grid, by ClaseOperacion.
    ''' </summary>
    Protected Overridable Sub CellValueChangedIDArticulo(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        Dim vValorCelda As Object, tmpD As Double, rTipoOp As DataRow, mblnPermiteVinificacion As Boolean
        Dim tmpU As Guid

        If e.Column.Key = "IDArticulo" OrElse e.Column.Key = "ArticuloPresente" Then
            vValorCelda = sender.GetValue(e.Column.Key)
            Select Case sender.name
                Case Me.GrdOperacionOrigen.Name
                    Select Case Me.ClaseOperacion
                        Case BdgClaseOperacion.PrepararOperacion
                            If TypeOf vValorCelda Is Guid Then
                                Me.VinoOrigenSeleccionado(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionOrigen)
                                Me.GrdOperacionOrigen.SetValue("Ocupacion", Me.GetOcupacion(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionOrigen))
                            Else
                                ' A non-Guid value resets Cantidad to 0, except on an added header
                                ' row with an NOperacionPlan, where quantities are kept unless the
                                ' change is on the grid's new-row position.
                                If Length(Me.CurrentRow("NOperacionPlan")) = 0 OrElse Me.CurrentRow.RowState <> DataRowState.Added OrElse _
                                    sender.CurrentRow.Position = sender.newTopRowPosition Then
                                    Me.GrdOperacionOrigen.SetValue("Cantidad", 0)
                                End If
                            End If

                        Case BdgClaseOperacion.EntradaBarricas
                            If e.Column.Key = "ArticuloPresente" Then
                                If TypeOf vValorCelda Is Guid Then
                                    Me.VinoOrigenSeleccionado(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionOrigen)
                                    Me.GrdOperacionOrigen.SetValue("Ocupacion", Me.GetOcupacion(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionOrigen))
                                Else
                                    Me.GrdOperacionOrigen.SetValue("Cantidad", 0)
                                End If
                            Else
                                ' In EntradaBarricas an IDArticulo change sets Litros to the
                                ' destination total minus the origin total, capped by free space.
                                ' For example, totals 500 and 300 give 200, capacity 1000 with
                                ' occupancy 900 leaves 100, so Litros becomes 100.
                                tmpD = Nz(NtbTotalDestino.Value, 0) - Nz(NtbTotalOrigen.Value, 0)
                                If GrdOperacionOrigen.GetValue("Capacidad") - GrdOperacionOrigen.GetValue("Ocupacion") < tmpD Then
                                    tmpD = GrdOperacionOrigen.GetValue("Capacidad") - GrdOperacionOrigen.GetValue("Ocupacion")
                                End If
                                Me.GrdOperacionOrigen.SetValue("Litros", tmpD)
                            End If
                    End Select

                Case Me.GrdOperacionDestino.Name
                    rTipoOp = Me.AdvIDTipoOperacion.SelectedRow
                    ' AndAlso binds tighter than OrElse, so ArticuloPresente always qualifies,
                    ' while IDArticulo qualifies only when a type row is selected and its
                    ' TipoMovimiento is Salida.
                    mblnPermiteVinificacion = (e.Column.Key = "IDArticulo" AndAlso Not rTipoOp Is Nothing) AndAlso rTipoOp("TipoMovimiento") = TipoMovimiento.Salida OrElse e.Column.Key = "ArticuloPresente"
                    If mblnPermiteVinificacion Then
                        If TypeOf vValorCelda Is Guid Then
                            Me.VinoDestinoSeleccionado(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionDestino)
                            Me.GrdOperacionDestino.SetValue("Ocupacion", Me.GetOcupacion(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionDestino))
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handles only IDArticulo. It dispatches to the origin or destination selection method by grid
    ''' name and writes Ocupacion back to the grid that raised the event.
    ''' </summary>
    Protected Overridable Sub DestCellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        Dim vValorCelda As Object, tipoGrid As String, tmpU As Guid
        If e.Column.Key = "IDArticulo" Then
            vValorCelda = sender.GetValue("IDArticulo")
            If TypeOf vValorCelda Is Guid Then
                ' The sender must be a Grid, because CType fails for any other control.
                tipoGrid = CType(sender, Grid).Name
                If tipoGrid = Me.GrdOperacionDestino.Name Then
                    Me.VinoDestinoSeleccionado(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionDestino)
                ElseIf tipoGrid = Me.GrdOperacionOrigen.Name Then
                    Me.VinoOrigenSeleccionado(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), Me.GrdOperacionOrigen)
                End If

                sender.SetValue("Ocupacion", Me.GetOcupacion(If(vValorCelda Is Nothing, tmpU, DirectCast(vValorCelda, Guid)), CType(sender, Grid)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives -1 when no operation type is selected or its TipoOrigen is empty or null; otherwise it
    ''' gives the stored origin tank type.
    ''' </summary>
    Protected Overridable Function GetTipoDepositoOrigenPorTipoOperacion() As Integer
        Dim intRslt As Integer = -1
        If Not Me.AdvIDTipoOperacion.SelectedRow Is Nothing AndAlso Length(Me.AdvIDTipoOperacion.SelectedRow("TipoOrigen")) > 0 Then
            intRslt = Nz(Me.AdvIDTipoOperacion.SelectedRow("TipoOrigen"), -1)
        End If
        Return intRslt
    End Function

    ''' <summary>
    ''' Same rule as the origin lookup, but it reads TipoDestino, so callers can treat -1 as having
    ''' no destination tank type.
    ''' </summary>
    Protected Overridable Function GetTipoDepositoDestinoPorTipoOperacion() As Integer
        Dim intRslt As Integer = -1
        If Not Me.AdvIDTipoOperacion.SelectedRow Is Nothing AndAlso Length(Me.AdvIDTipoOperacion.SelectedRow("TipoDestino")) > 0 Then
            intRslt = Nz(Me.AdvIDTipoOperacion.SelectedRow("TipoDestino"), -1)
        End If
        Return intRslt
    End Function

#End Region


#Region "Propiedades"

#End Region

End Class
