' Handles the grid events of the manufacturing-order maintenance form for its materials,
' operations, tooling and origins grids. Advanced-search lookups are narrowed with predefined
' filters built from the current row, and lookup selections are copied back into that row. Cell
' editing and action buttons are switched on or off from the order state in cboEstado and from row
' content, and operation rows are styled by type and split status. TipoOrigen must be set before
' IDOrigen or NOrigen can be edited, and the GotFocus handlers load default values before new rows
' are typed. Option Compare Text makes every Select Case on e.Key and column keys
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.[Global]
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Produccion

Partial Public Class MntoOrdenFabricacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Materiales"

    ''' <summary>
    ''' The warehouse lookup shows active rows for the current component's article. With no
    ''' component it adds an IsNull filter instead of leaving the search open. The batch lookup
    ''' filters by article and warehouse together. For example, component A1 with a blank warehouse
    ''' gives IDArticulo = A1 and IDAlmacen IS NULL.
    ''' </summary>
    Protected Overridable Sub GrxMateriales_AdvSearchSetPredefinedFilter( _
        ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles grxMateriales.AdvSearchSetPredefinedFilter

        Select Case e.Key
            Case "IDAlmacen"
                If Length(grxMateriales.GetValue("IDComponente")) > 0 Then
                    e.Filter.Add(New StringFilterItem("IdArticulo", grxMateriales.GetValue("IDComponente")))
                    e.Filter.Add(New BooleanFilterItem("Activo", True))
                Else
                    e.Filter.Add(New IsNullFilterItem("IdArticulo"))
                End If

            Case "Lote"
                ' tenemos que filtrar por lote y almacén, para que p2 coja el tipo de datos de los campos adecuados
                If Length(grxMateriales.GetValue("IDComponente")) > 0 Then
                    e.Filter.Add(New StringFilterItem("IDArticulo", grxMateriales.GetValue("IDComponente")))
                Else
                    e.Filter.Add(New IsNullFilterItem("IDArticulo"))
                End If

                If Length(grxMateriales.GetValue("IDAlmacen")) > 0 Then
                    e.Filter.Add(New StringFilterItem("IDAlmacen", grxMateriales.GetValue("IDAlmacen")))
                Else
                    e.Filter.Add(New IsNullFilterItem("IDAlmacen"))
                End If

        End Select

    End Sub

#End Region

#Region " Operaciones "

    ''' <summary>
    ''' When a work centre is picked, its Critico flag is copied into the row's Critica column. Only
    ''' the first selected row is read, and nothing happens when Selected is Nothing.
    ''' </summary>
    Protected Overridable Sub grxOperaciones_AdvSearchSelectionChanged( _
        ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles grxOperaciones.AdvSearchSelectionChanged
        If (e.Key = "IDCentro") Then
            If Not (e.Selected Is Nothing) Then
                Me.grxOperaciones.SetValue("Critica", e.Selected.Rows(0).Item("Critico"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' An out-of-process operation gets a warning, and an IsNull filter on IDCentro. Otherwise the
    ''' centre lookup is limited to the row's route operation when IdRutaOp is numeric. A
    ''' non-numeric or empty IdRutaOp adds no filter at all.
    ''' </summary>
    Protected Overridable Sub GrxOperaciones_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles grxOperaciones.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDCentro"
                If CBool(grxOperaciones.GetValue("fueraproceso")) Then
                    ' Comprobamos si tiene operaciones fuera de proceso
                    ExpertisApp.GenerateMessage("La operación está fuera de proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Filter.Add(New IsNullFilterItem("IDCentro"))
                Else
                    ' lo filtro por el id de la ruta, por coherencia de los datos mostrados en el advsearch
                    If IsNumeric(grxOperaciones.GetValue("IdRutaOp")) Then
                        e.Filter.Add(New NumberFilterItem("IdRutaOp", grxOperaciones.GetValue("IdRutaOp")))
                    End If
                End If
            Case "IdDocumento"
                ' Document lookups from operations only list documents attached to the OrdenRuta
                ' entity.
                e.Filter.Add("Entidad", FilterOperator.Equal, "OrdenRuta")

        End Select
    End Sub

    ''' <summary>
    ''' Dispatches clicks by the column under the pointer. A partially finished order ignores every
    ''' click here. A finished order is blocked only for the Centros column.
    ''' </summary>
    Protected Overridable Sub GrxOperaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxOperaciones.Click
        Dim cell As GridArea

        ' Controla clic para desglosar línea
        '------------------------------------------------------
        If Me.cboEstado.Value = enumofEstado.ParcialmenteTerminada Then Exit Sub

        ' Only clicks that land on a data cell act; clicks on headers or empty space fall through.
        cell = Me.grxOperaciones.HitTest()
        If cell = GridArea.Cell Then
            Dim col As GridEXColumn = Me.grxOperaciones.ColumnFromPoint()
            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "DesglosarLinea"
                        ' Only top-level operations can be split. Rows produced by a split carry
                        ' IDOrdenRutaPadre, and FormattingRow hides their split icon to match.
                        If IsDBNull(Me.grxOperaciones.Value("IDOrdenRutaPadre")) Then
                            ' The form is reloaded right after the split, so the split is refused
                            ' while RecordsState shows pending edits.
                            If Not Me.RecordsState = Engine.UI.RecordsState.Unchanged Then
                                ExpertisApp.GenerateMessage("Tiene actualizaciones pendientes de guardar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Else
                                If (ExpertisApp.GenerateMessage("¿Desea que se desglose esta línea en más de un centro?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes) Then
                                    ' The split runs as a task on the current row's IDOrdenRuta,
                                    ' and the form then reloads to show the new child rows.
                                    ExpertisApp.ExecuteTask(Of Integer)(AddressOf OrdenRuta.DesglosarOperacion, CInt(Me.grxOperaciones.GetValue("IDOrdenRuta")))
                                    ' Es necesario refrescar el grid de Materiales, ya que es donde se activa o desactiva el botón guardar.
                                    Me.GotoRecord(DataProviderActions.Reload, Nothing, Nothing)
                                End If
                            End If
                        End If

                    Case "Tiempos"

                        ' Seeds the times dialog with the route line, the header article, centre,
                        ' route operation and quantity. Only an OK result triggers a requery
                        ' through the Requery control's click.
                        Dim form As New FrmTiemposOperaciones
                        form.OrdenRuta = Me.grxOperaciones.GetValue("IDOrdenRuta")
                        form.IDArticulo = CStr(Me.CurrentRow.Item("IDArticulo"))
                        form.IDCentro = CStr(Me.grxOperaciones.GetValue("IDCentro"))
                        form.IDRutaOP = CInt(Me.grxOperaciones.GetValue("IDRutaOP"))
                        form.Cantidad = Me.grxOperaciones.GetValue("QFabricar")
                        Dim result As DialogResult
                        result = form.ShowDialog()
                        If result = Windows.Forms.DialogResult.OK Then
                            Me.Requery.InvokeOnClick()
                        End If

                    Case "Seguimiento"

                        AccionAbrirSeguimiento()

                    Case "Centros"

                        ' Uses the same state check as GrxOperaciones_ColumnButtonClick, so
                        ' clicking the cell and pressing its button behave alike.
                        If Me.cboEstado.Value <> enumofEstado.ParcialmenteTerminada And _
                           Me.cboEstado.Value <> enumofEstado.Terminada Then
                            Me.mCentros.Open()
                        End If

                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header rows are skipped. Only escandallo-type operations show the tracking icon (image 2),
    ''' and every other type clears it. The parent check runs before the child check, so a row
    ''' matching both ends up with FmtChild.
    ''' </summary>
    Protected Overridable Sub GrxOperaciones_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxOperaciones.FormattingRow
        ' Formateo para que en las filas de operación se muestre la opcion de seguimiento
        If e.Row.RowType <> RowType.TableHeader Then
            If e.Row.Cells("TipoOperacion").Value = enumtrTipoOperacion.OPEscandallo Then
                e.Row.Cells("Seguimiento").ImageIndex = 2
            Else
                e.Row.Cells("Seguimiento").ImageIndex = -1
            End If

            If CBool(e.Row.Cells("Desglosado").Value) Then
                ' si esta desglosada, la ponemos a negrita
                e.Row.RowStyle = Me.grxOperaciones.FormatStyles("FmtParent")
            End If

            ' Child rows get the child style and lose the split icon, while root rows always show
            ' it (image 0).
            If Not IsDBNull(e.Row.Cells("IDOrdenRutaPadre").Value) Then
                e.Row.RowStyle = Me.grxOperaciones.FormatStyles("FmtChild")
                e.Row.Cells("DesglosarLinea").ImageIndex = -1
            Else
                e.Row.Cells("DesglosarLinea").ImageIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The centre lookup button appears only when the row has a route operation and the order is
    ''' neither partially nor fully finished. An analysis state of NoAplica cancels editing, so that
    ''' value cannot be changed from the grid.
    ''' </summary>
    Protected Overridable Sub GrxOperaciones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxOperaciones.EditingCell
        Select Case e.Column.Key
            Case "IDCentro"
                ' Si la ruta se ha creado vacia en la OT en vez de por el asistente
                ' abrimos el advSearch para que pueda buscar y seleccionar la operación
                ' y asi añadirle el centro
                If Length(Me.grxOperaciones.GetValue("IDRutaOp")) = 0 Or _
                    Me.cboEstado.Value = enumofEstado.ParcialmenteTerminada Or _
                    Me.cboEstado.Value = enumofEstado.Terminada Then
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = ButtonStyle.EllipsisButton
                End If
            Case "EstadoAnalisis"
                If e.Value = EstadoAnalisis.NoAplica Then
                    e.Cancel = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Opens mCentros only for orders that are not partially or fully finished.
    ''' </summary>
    Protected Overridable Sub GrxOperaciones_ColumnButtonClick( _
        ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxOperaciones.ColumnButtonClick
        Select Case e.Column.Key
            Case "Centros"
                If (Me.cboEstado.Value <> enumofEstado.ParcialmenteTerminada And _
                Me.cboEstado.Value <> enumofEstado.Terminada) Then
                    Me.mCentros.Open()
                End If
        End Select

    End Sub
#End Region

#Region "Utillaje"

    ''' <summary>
    ''' The tooling lookup is limited to articles flagged as Utillaje.
    ''' </summary>
    Protected Overridable Sub GrxUtillaje_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles grxUtillaje.AdvSearchSetPredefinedFilter
        If e.Key = "IDUtillaje" Then
            e.Filter.Add(New BooleanFilterItem("Utillaje", True))
        End If
    End Sub

#End Region

#Region "Orígenes"

    ''' <summary>
    ''' Builds the origin-number lookup filter from the row's origin type. It acts only for the
    ''' IDOrigen key, and only when TipoOrigen and NOrigen are both present. Types that have header
    ''' tables resolve the typed number to a header id, and fall back to NoRowsFilterItem so the
    ''' lookup shows nothing when no header matches.
    ''' </summary>
    Protected Overridable Sub GridOrigenes_AdvSearchSetPredefinedFilter( _
        ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles grxOrigenes.AdvSearchSetPredefinedFilter

        With Me.grxOrigenes
            If Not IsDBNull(.GetValue("TipoOrigen")) AndAlso (.GetValue("TipoOrigen") Is Nothing) = False Then
                Select Case e.Key
                    Case "IDOrigen"
                        If (.GetValue("NOrigen") Is Nothing) = False Then
                            Select Case CType(.GetValue("TipoOrigen"), enumofoTipoOrigen)
                                Case enumofoTipoOrigen.Pedido
                                    ' If several sales orders share the number, sorting by
                                    ' FechaPedido DESC makes the most recent one win.
                                    Dim dtPedido As DataTable = New Negocio.PedidoVentaCabecera().Filter(New FilterItem("NPedido", FilterOperator.Equal, .GetValue("NOrigen")), "FechaPedido DESC", Nothing)
                                    If Not dtPedido Is Nothing AndAlso dtPedido.Rows.Count > 0 Then
                                        e.Filter.Add("IDPedido", dtPedido.Rows(0).Item("IDPedido"))
                                    Else
                                        e.Filter.Add(New NoRowsFilterItem)
                                    End If
                                Case enumofoTipoOrigen.Orden
                                    e.Filter.Add("NOrden", .GetValue("NOrigen"))
                                Case enumofoTipoOrigen.Obra
                                    ' No sort order is given here, so the first returned project
                                    ' row decides which IDObra is used.
                                    Dim dtObra As DataTable = New Obra.ObraCabecera().Filter(New FilterItem("NObra", FilterOperator.Equal, .GetValue("NOrigen")), Nothing, Nothing)
                                    If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
                                        e.Filter.Add("IDObra", dtObra.Rows(0).Item("IDObra"))
                                    Else
                                        e.Filter.Add(New NoRowsFilterItem)
                                    End If
                                Case enumofoTipoOrigen.Prevision
                                    e.Filter.Add("IDPrevision", .GetValue("NOrigen"))
                                Case enumofoTipoOrigen.OT
                                    'Error 9713: Núm rot duplicado
                                    e.Filter.Add("NROT", .GetValue("NOrigen"))
                                Case enumofoTipoOrigen.Programa
                                    e.Filter.Add("IDPrograma", .GetValue("NOrigen"))
                                    ' Programme lines are also restricted to the article entered
                                    ' in the order header.
                                    e.Filter.Add("IDArticulo", Me.advArticulo.Value)
                                Case enumofoTipoOrigen.SolicitudTransferencia
                                    ' Transfer requests are resolved like sales orders, taking the
                                    ' latest FechaSolicitud when numbers repeat.
                                    Dim dtSolicitud As DataTable = New TPV.SolicitudTransferenciaCabecera().Filter(New FilterItem("NSolicitud", FilterOperator.Equal, .GetValue("NOrigen")), "FechaSolicitud DESC", Nothing)
                                    If Not dtSolicitud Is Nothing AndAlso dtSolicitud.Rows.Count > 0 Then
                                        e.Filter.Add("IDSolicitud", dtSolicitud.Rows(0).Item("IDSolicitud"))
                                    Else
                                        e.Filter.Add(New NoRowsFilterItem)
                                    End If
                            End Select
                        End If
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' On the IDOrigen lookup, writes both the selected line id and its header number into the row.
    ''' On the NOrigen lookup, only the number is written and IDOrigen is left unchanged.
    ''' </summary>
    Protected Overridable Sub GridOrigenes_AdvSearchSelectionChanged( _
        ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles grxOrigenes.AdvSearchSelectionChanged

        With Me.grxOrigenes
            Select Case e.Key
                Case "IDOrigen"

                    Select Case CType(.GetValue("TipoOrigen"), enumofoTipoOrigen)
                        Case enumofoTipoOrigen.Orden
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IDOrden"))
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NOrden"))
                        Case enumofoTipoOrigen.Pedido
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IDLineaPedido"))
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NPedido"))
                        Case enumofoTipoOrigen.Obra
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IDLineaMaterial"))
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NObra"))
                        Case enumofoTipoOrigen.OT
                            ' The selected maintenance row does not carry the OT number, so NROT
                            ' is read from the OT by IDOT. If that OT is not found, NOrigen keeps
                            ' its previous value.
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IDMntoOTPrev"))
                            Dim ot As New Mnto.MntoOT()
                            Dim dt As DataTable = ot.Filter(New FilterItem("IDOT", e.Selected.Rows(0).Item("IDOT")), Nothing, Nothing)
                            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                .SetValue("NOrigen", dt.Rows(0).Item("NROT"))
                            End If
                        Case enumofoTipoOrigen.Prevision
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IDLineaPrevision"))
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("IDPrevision"))
                        Case enumofoTipoOrigen.Programa
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IDLineaPrograma"))
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("IDPrograma"))
                        Case enumofoTipoOrigen.SolicitudTransferencia
                            .SetValue("IDOrigen", e.Selected.Rows(0).Item("IdSolicitudLinea"))
                            ' The request number is fetched from the header by IDSolicitud. If the
                            ' header is missing, NOrigen is left unchanged.
                            Dim dt As DataTable = New TPV.SolicitudTransferenciaCabecera().Filter(New FilterItem("IDSolicitud", FilterOperator.Equal, e.Selected.Rows(0).Item("IDSolicitud")), Nothing, Nothing)
                            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                .SetValue("NOrigen", dt.Rows(0).Item("NSolicitud"))
                            End If


                    End Select

                Case "NOrigen"
                    Select Case CType(.GetValue("TipoOrigen"), enumofoTipoOrigen)
                        Case enumofoTipoOrigen.Orden
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NOrden"))
                        Case enumofoTipoOrigen.Pedido
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NPedido"))
                        Case enumofoTipoOrigen.Obra
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NObra"))
                        Case enumofoTipoOrigen.Prevision
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("IDPrevision"))
                        Case enumofoTipoOrigen.Programa
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("IDPrograma"))
                        Case enumofoTipoOrigen.OT
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NROT"))
                        Case enumofoTipoOrigen.SolicitudTransferencia
                            .SetValue("NOrigen", e.Selected.Rows(0).Item("NSolicitud"))
                    End Select

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Without an origin type, the IDOrigen and NOrigen lookups are hidden and edits to them are
    ''' cancelled. With a type set, ActualizarAdvSearchOrigenes runs at the start of every cell edit
    ''' in the grid.
    ''' </summary>
    Protected Overridable Sub GridOrigenes_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxOrigenes.EditingCell
        With Me.grxOrigenes

            If IsDBNull(.GetValue("TipoOrigen")) OrElse .GetValue("TipoOrigen") Is Nothing Then
                Select Case e.Column.Key
                    Case "NOrigen"
                        e.Column.ButtonStyle = ButtonStyle.NoButton
                        e.Cancel = True
                    Case "IDOrigen"
                        e.Column.ButtonStyle = ButtonStyle.NoButton
                        e.Cancel = True
                End Select
            Else
                ActualizarAdvSearchOrigenes()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Changing the origin type immediately reruns ActualizarAdvSearchOrigenes, so the origin
    ''' lookups follow the new type.
    ''' </summary>
    Protected Overridable Sub GridOrigenes_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxOrigenes.CellUpdated
        Select Case e.Column.Key
            Case "TipoOrigen"
                ActualizarAdvSearchOrigenes()
        End Select
    End Sub

#End Region

#Region " CargaValoresPorDefecto "

    Protected Overridable Sub grxOperaciones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxOperaciones.GotFocus
        ' New operation rows take the order header's quantity as their default QFabricar, and this
        ' must be set before LoadDefaultValues runs.
        Me.grxOperaciones.Columns("QFabricar").DefaultValue = Me.NtbQFabricar.Value
        Me.LoadDefaultValues()
    End Sub

    Protected Overridable Sub grxMateriales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxMateriales.GotFocus
        Me.LoadDefaultValues()
    End Sub

    Protected Overridable Sub grxUtillaje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxUtillaje.GotFocus
        Me.LoadDefaultValues()
    End Sub

#End Region

#Region " Validaciones "

    ''' <summary>
    ''' The component can be chosen only on the new-row line (Row = -1), so existing material lines
    ''' cannot switch component.
    ''' </summary>
    Protected Overridable Sub grxMateriales_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxMateriales.EditingCell
        Select Case e.Column.Key

            Case "IDComponente"
                If (Me.grxMateriales.Row <> -1) Then
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    e.Column.ButtonStyle = ButtonStyle.EllipsisButton
                End If

            Case "Lote"
                ' The batch is locked once any quantity has been consumed. Nz treats an empty
                ' QConsumida as 0, so such rows stay editable.
                If Nz(Me.grxMateriales.GetValue("QConsumida"), 0) <> 0 Then
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    e.Column.ButtonStyle = ButtonStyle.EllipsisButton
                End If

        End Select
    End Sub

#End Region

End Class
