' Drives the order-lines grid of a purchase order maintenance form and the refresh that runs when
' the form moves to another record. The grid handlers style history rows, check cell edits and new
' rows, narrow lookup searches using the header and the current line, and show a read-only dialog
' for the tariff follow-up text. After each add, update or delete, the handlers send the grid data
' through CommonMembers.TratarOrdenesLinea and refresh the purchase-type state. On navigation, the
' form resets its state and stores the accounting year for the order date in mIDEjercicio, which
' the account lookup filter then uses. Option Compare Text makes every string comparison here,
' including the Select Case on column keys, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.GDProgramas
Imports Cyrinex.Expertis.Application.ERP.Disponibilidad
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms

Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Variables"
#End Region

#Region " Conceptos "
    ''' <summary>
    ''' Swaps the lookup behind the IDLineaMaterial column for one on the ObraMaterial entity. The
    ''' lookup copies the chosen record's IDObra and IDTrabajo into the grid columns of the same
    ''' names. The loop leaves right after Remove, because changing a collection while For Each
    ''' walks it would break the enumeration.
    ''' </summary>
    Private Sub AsignarEntidadSearchLineaConcepto()
        For Each Column As AdvSearchColumn In jngLineaPedido.AdvSearchColumns
            If Column.Key = "IDLineaMaterial" Then
                jngLineaPedido.AdvSearchColumns.Remove(Column)
                Exit For
            End If
        Next
        Dim SelectedColumns As New ASSelectedColumns
        Dim Item1 As New ASSelectedColumn

        Item1.GridColumn = "IDObra"
        Item1.SelectedColumn = "IDObra"

        Dim Item2 As New ASSelectedColumn
        Item2.GridColumn = "IDTrabajo"
        Item2.SelectedColumn = "IDTrabajo"

        SelectedColumns.Add(Item1)
        SelectedColumns.Add(Item2)

        jngLineaPedido.AdvSearchColumns.Add("ObraMaterial", "IDLineaMaterial", "IdLineaMaterial", SelectedColumns)
        ' Gives the column an image button so the user can see a lookup is attached.
        jngLineaPedido.Columns("IDLineaMaterial").ButtonImage = Me.ImageList1.Images(5)
        jngLineaPedido.Columns("IDLineaMaterial").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
    End Sub
    ''' <summary>
    ''' Only the SeguimientoTarifa column reacts to its button. Appending String.Empty turns a null
    ''' cell into empty text before it is shown.
    ''' </summary>
    Private Sub jngLineaPedido_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngLineaPedido.ColumnButtonClick
        With Me.jngLineaPedido
            Select Case e.Column.Key
                Case "SeguimientoTarifa"
                    Me.CargarSeguimientoTarifa(CType(.Value(e.Column.Key) & String.Empty, String), .Columns(e.Column.Key).Caption)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Keyboard route to the same dialog: pressing F4 while the cursor is on the SeguimientoTarifa
    ''' column opens it, just as the column button does.
    ''' </summary>
    Private Sub jngLineaPedido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jngLineaPedido.KeyDown
        If e.KeyCode = Keys.F4 Then
            With jngLineaPedido
                Select Case .Col
                    Case .Columns("SeguimientoTarifa").Position
                        Me.CargarSeguimientoTarifa(CType(.Value("SeguimientoTarifa") & String.Empty, String), .Columns("SeguimientoTarifa").Caption)
                End Select
            End With
        End If
    End Sub
    ''' <summary>
    ''' Shows the text in a modal, read-only dialog titled with the column caption. Dispose is
    ''' called because a form shown with ShowDialog is not freed when it closes.
    ''' </summary>
    Private Sub CargarSeguimientoTarifa(ByVal strTexto As String, ByVal strLabel As String)
        Dim frm As New FormularioTexto
        frm.Text = strLabel
        frm.SoloLectura = True
        frm.Texto = strTexto
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub jngLineaPedido_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngLineaPedido.FormattingRow
        ' The IsDBNull test comes first, and AndAlso skips the enum comparison when the cell is
        ' null. Without it, a null TipoLineaCompra would be compared with the enum value.
        If Not IsDBNull(e.Row.Cells("TipoLineaCompra").Value) AndAlso e.Row.Cells("TipoLineaCompra").Value = enumavlTipoLineaAlbaran.LineaHistoricoPedidosAlbaran Then
            e.Row.RowStyle = Me.jngLineaPedido.FormatStyles("LineaHija")
        End If
    End Sub
    Private Sub jngLineaPedido_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaPedido.RecordUpdated
        ' After an edited line is committed, the line order is reworked with False as the last
        ' argument, as after deletes; only additions pass True.
        Me.jngLineaPedido.DataSource = CommonMembers.TratarOrdenesLinea(Me.jngLineaPedido.DataSource, "IDOrdenLinea", False)
    End Sub
    Private Sub jngLineaPedido_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles jngLineaPedido.AddingRecord
        ' A new line without a delivery date is cancelled with a warning. The steps after this
        ' still run even when the add is cancelled.
        If Length(Me.jngLineaPedido.GetValue("FechaEntrega")) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha de Entrega es un campo obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            e.Cancel = True
        End If
        Me.HabilitarTipoCompra()
        'Hay que bloquear el campo Descuento porque se sobreescribe con los calculos globales de descuento una vez bajados todos los documentos
        Me.fwiDto.Enabled = False
    End Sub
    Private Sub jngLineaPedido_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaPedido.RecordAdded
        ' After an add, if the grid still accepts new rows and the cursor is not on row -1, it is
        ' moved to row -1 and column 1, so entry goes on from there.
        If (Me.jngLineaPedido.AllowAddNew) = True AndAlso Me.jngLineaPedido.Row <> -1 Then
            Me.jngLineaPedido.Row = -1
            Me.jngLineaPedido.Col = 1
        End If

        Me.HabilitarTipoCompra()

        Me.jngLineaPedido.DataSource = CommonMembers.TratarOrdenesLinea(Me.jngLineaPedido.DataSource, "IDOrdenLinea", True)

    End Sub
    Private Sub jngLineaPedido_FormattingColumns() Handles jngLineaPedido.FormattingColumns
        ' The analytics button column is visible only when mCAnalitica is set.
        jngLineaPedido.Columns("BotonAnalitica").Visible = mCAnalitica
    End Sub
    ''' <summary>
    ''' Sets the fixed filters for each lookup key. A filter that depends on a line value is added
    ''' only when that value is not empty; otherwise the search is left open. For example, a
    ''' contract from 1 to 31 March, with 50 units left, is offered for an order dated 10 March
    ''' asking 40 units. It is hidden if the line asks 60, or if the order is dated in April.
    ''' </summary>
    Private Sub jngLineaPedido_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles jngLineaPedido.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDArticulo"
                e.Filter.Add(New BooleanFilterItem("Activo", True))
                e.Filter.Add(New BooleanFilterItem("Compra", True))
            Case "IDAlmacen"
                e.Filter.Add(New BooleanFilterItem("Activo", True))
            Case "IDContrato"
                e.Filter.Add(New StringFilterItem("IDProveedor", fwiIdProveedor.Value))
                If Length(jngLineaPedido.GetValue("IDArticulo")) > 0 Then e.Filter.Add(New StringFilterItem("IDArticulo", jngLineaPedido.GetValue("IDArticulo")))
                e.Filter.Add(New DateFilterItem("FechaInicioContrato", FilterOperator.LessThanOrEqual, Me.fwiFechaPedido.Value))
                e.Filter.Add(New DateFilterItem("FechaFinContrato", FilterOperator.GreaterThanOrEqual, Me.fwiFechaPedido.Value))
                e.Filter.Add(New NumberFilterItem("QSobrante", FilterOperator.GreaterThanOrEqual, Me.jngLineaPedido.GetValue("QPedida")))
            Case "RefProveedor"
                ' Length returns a number, and here any nonzero length counts as True, so the
                ' supplier filter applies only when the header has a supplier.
                If Length(fwiIdProveedor.Text) Then e.Filter.Add(New StringFilterItem("IDProveedor", fwiIdProveedor.Text))
            Case "CodTrabajo"
                If Length(jngLineaPedido.GetValue("IDObra")) > 0 Then
                    e.Filter.Add(New NumberFilterItem("IDObra", jngLineaPedido.GetValue("IDObra")))
                End If
            Case "IDLineaMaterial"
                If Length(jngLineaPedido.GetValue("IDObra")) > 0 Then
                    e.Filter.Add("IdObra", jngLineaPedido.GetValue("IDObra"))
                End If
                If Length(jngLineaPedido.GetValue("IDTrabajo")) > 0 Then
                    e.Filter.Add("IDTrabajo", jngLineaPedido.GetValue("IDTrabajo"))
                End If
            Case "IDLineaAlbaran"
                If Length(jngLineaPedido.GetValue("IDAlbaran")) > 0 Then
                    e.Filter.Add(New NumberFilterItem("IdAlbaran", jngLineaPedido.GetValue("IDAlbaran")))
                End If
            Case "CContable"
                ' Depends on mIDEjercicio, which GetEjercicioContable sets during navigation; when
                ' it is empty, the filter compares against empty text.
                e.Filter.Add(New StringFilterItem("IDEjercicio", mIDEjercicio))
            Case "NOrden"
                If Length(Me.jngLineaPedido.GetValue("IDArticulo")) > 0 Then
                    e.Filter.Add("IDArticulo", jngLineaPedido.GetValue("IDArticulo"))
                End If
            Case "NROT"
                If Length(Me.jngLineaPedido.GetValue("IDArticulo")) > 0 Then
                    e.Filter.Add("IDArticulo", jngLineaPedido.GetValue("IDArticulo"))
                End If
        End Select
    End Sub
    Private Sub jngLineaPedido_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaPedido.RecordsDeleted
        Me.HabilitarTipoCompra()
        Me.jngLineaPedido.DataSource = CommonMembers.TratarOrdenesLinea(Me.jngLineaPedido.DataSource, "IDOrdenLinea", False)
    End Sub
    ''' <summary>
    ''' Overridable, so a derived form can replace these checks.
    ''' </summary>
    Protected Overridable Sub jngLineaPedido_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngLineaPedido.UpdatingCell
        Select Case e.Column.Key
            Case "CContable"
                If Length(Me.CurrentRow("IDEjercicio")) > 0 Then

                    Dim ejercicio As New EjercicioContable
                    Dim longitud As Integer
                    Dim strIdEjercicio As String

                    strIdEjercicio = Me.CurrentRow("IDEjercicio")
                    longitud = ejercicio.GetNDigitosAuxiliar(strIdEjercicio)
                    ' Nz turns a null entry into empty text. The typed code, the year's auxiliary
                    ' digit count and the year id go to CommonMembers.PuntoPorCero, and its result
                    ' replaces the entered value.
                    e.Value = CommonMembers.PuntoPorCero(Nz(e.Value, String.Empty), longitud, strIdEjercicio)
                End If
            Case "Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago"
                ' Any discount field above 100 cancels the edit; exactly 100 is accepted.
                If e.Value > 100 Then
                    ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            Case "Estado"
                ' Served can only be reached through the process, not typed in. Rather than
                ' cancelling, the cell quietly goes back to its value before the edit.
                If e.Value = enumpclEstado.lnpServido Then
                    ExpertisApp.GenerateMessage("No se puede establecer manualmente el valor de Servido en el Estado de la linea de pedido.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                    e.Value = e.InitialValue
                End If

        End Select
    End Sub
    ''' <summary>
    ''' On right-click, each open-related-document command in context menu 2 is shown only when the
    ''' current line has a value in the matching ID column. For example, a line with IDObra but no
    ''' IDContrato shows the open-work command and hides the open-contract one.
    ''' </summary>
    Private Sub jngLineaPedido_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jngLineaPedido.MouseUp
        If e.Button = MouseButtons.Right Then
            If Not IsNothing(jngLineaPedido) AndAlso jngLineaPedido.RowCount > 0 Then

                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIRPROGRAMACOMPRA).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDPrograma")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIRCONTRATOCOMPRA).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDContrato")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIROFERTACOMPRA).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDOferta")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIROFERTACOMERCIAL).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDOfertaComercial")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIRSOLICITUDCOMPRA).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDSolicitud")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIROBRA).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDObra")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIRORDENFABRICACION).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDOrden")) > 0, True, False), Boolean)
                Me.jngLineaPedido.UiCommandManager1.ContextMenus(2).Commands(MntoPedidoCompra.cnABRIRORDENTRABAJO).IsVisible = CType(IIf(Length(Me.jngLineaPedido.GetValue("IDOT")) > 0, True, False), Boolean)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaves the year empty when there is no current row, when the row is deleted (a deleted
    ''' DataRow's current values cannot be read), or when there is no order date. Otherwise,
    ''' EjercicioContable.Predeterminado resolves the year for that date.
    ''' </summary>
    Private Sub GetEjercicioContable()
        ' Leer el ejercicio contable que corresponde a la fecha del pedido
        If Not Me.CurrentRow Is Nothing AndAlso Not Me.CurrentRow.RowState = DataRowState.Deleted AndAlso Length(Me.CurrentRow("FechaPedido")) > 0 Then
            Me.mIDEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Me.CurrentRow("FechaPedido")))
        Else
            Me.mIDEjercicio = String.Empty
        End If
    End Sub
    Private Sub ComprobarAlbaranesFacturas()
        ' The supplier can be edited only while the generated-documents tree has no nodes, with
        ' subtrees counted.
        Me.fwiIdProveedor.Enabled = CType(IIf(Me.TreGenerados.GetNodeCount(True) <= 0, True, False), Boolean)
    End Sub
    ''' <summary>
    ''' Runs only when a record exists. LoadDefaultValues is called both before and after the
    ''' refresh, so defaults are set again over anything the steps in between changed. The year is
    ''' read before the tab refresh and the settings, so the lookups that use it see the new record.
    ''' </summary>
    Private Sub MntoPedidoCompra_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Me.RecordsState <> RecordsState.NoExistRecord Then
            ' Inicializaciones
            ' -------------------------------------------------------
            Me.mblnValidatingProv = False
            Me.LoadDefaultValues()
            ' Recuperar valores globales
            Me.GetEjercicioContable()
            ' Calls the tab click handler directly, so the selected tab's contents match the new
            ' record.
            Me.TabPedidos_Click(Me.TabPedidos, New EventArgs)
            Me.SettingsControls()
            Me.HabilitarTipoCompra()
            ' Mostrar ultimo estado de Seguimiento
            If RecordsState = RecordsState.EditRecord Then
                Me.SeguimientoCompraVenta()
                Me.CargarSeguimiento()
                Me.ComprobarAlbaranesFacturas()
                ' Turns the header discount back on for existing records, since adding a line
                ' turns it off.
                Me.fwiDto.Enabled = True
            End If
            ' Fijar valores predeterminados de los campos
            Me.LoadDefaultValues()
        End If
    End Sub
    Private Sub TabPedidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPedidos.Click
        ' Does nothing until data with at least one row is loaded.
        If Me.CurrentData IsNot Nothing AndAlso Me.CurrentData.Rows.Count > 0 Then
            Select Case Me.TabPedidos.SelectedTab.Key
                Case "Lineas"
                    ' Copies the currency description shown in the header onto the lines tab.
                    Me.lblDescMonedaA.Text = Me.lblcfwiIdMoneda.Text
                Case "Seguimiento2"
                    Me.SeguimientoCompraVenta()
            End Select
        End If
    End Sub
#End Region

End Class
