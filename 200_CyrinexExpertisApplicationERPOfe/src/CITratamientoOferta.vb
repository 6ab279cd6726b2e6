' A maintenance screen over offer detail lines: the user filters by offer number and revision,
' checks lines, and launches one of three actions (update the client record, generate purchase
' orders, generate sales orders). Each action runs the same chain: refuse while edits are pending,
' use DatosValidos to confirm the grid holds only one offer number and revision, then prune the
' checked rows (those with no client and, for purchases, those with a provider currency mismatch).
' It then runs a business task or process, unchecks the rows and re-queries. QueryExecuting turns
' the filter controls into the query, and the grid events style pending states, limit editing and
' open the offer. Option Compare Text makes every string = and <> in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Application.ERP.CommonClasses


''' <summary>
''' Inherits the CIMnto maintenance form, which supplies Grid, FormActions, RecordsState,
''' RetrieveData, UnCheckAllRecords and the QueryExecuting/OnFilterClearing hooks used below.
''' </summary>
Public Class CITratamientoOferta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' DefaultListValues must follow LoadEnums, because the three boolean combos need their
    ''' enumBoolean data source before a value can be assigned to them.
    ''' </summary>
    Private Sub CITratamientoOferta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadActions()
        DefaultListValues()
        LoadUsers()
    End Sub

    ''' <summary>
    ''' The same enumBoolean list backs the three filter combos, and the value lists turn the
    ''' numeric state columns into captions in the grid.
    ''' </summary>
    Private Sub LoadEnums()
        Me.cboActualizarCliente.DataSource = New EnumData("enumBoolean")
        Me.cboLanzarCompra.DataSource = New EnumData("enumBoolean")
        Me.cboLanzarVenta.DataSource = New EnumData("enumBoolean")

        EnumData.PopulateValueList("enumocdEstadoCliente", Me.Grid.Columns("EstadoCliente"))
        EnumData.PopulateValueList("enumocdEstadoCompraVenta", Me.Grid.Columns("EstadoCompra"))
        EnumData.PopulateValueList("enumocdEstadoCompraVenta", Me.Grid.Columns("EstadoVenta"))
    End Sub

    ''' <summary>
    ''' Form-level actions work on the checked rows, while the grid action opens the offer of the
    ''' current row.
    ''' </summary>
    Private Sub LoadActions()
        Me.FormActions.Add("Actualizar Ficha Cliente", New ActionProcedure(AddressOf ActualizarCliente))
        Me.FormActions.Add("Lanzar Pedido Compra", New ActionProcedure(AddressOf LanzarPedidoCompra))
        Me.FormActions.Add("Lanzar Pedido Venta", New ActionProcedure(AddressOf LanzarPedidoVenta))

        Grid.Actions.Add("Abrir oferta", New ActionProcedure(AddressOf AbrirOferta))
    End Sub

    Private Sub DefaultListValues()
        cboActualizarCliente.Value = enumBoolean.Todos
        cboLanzarCompra.Value = enumBoolean.Todos
        cboLanzarVenta.Value = enumBoolean.Todos
    End Sub

    ''' <summary>
    ''' The user table is bound twice, once to the filter combo and once to the IDUsuario column
    ''' dropdown, so both share one data source.
    ''' </summary>
    Private Sub LoadUsers()
        Me.CmbUsuario.DataSource = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf DatosSistema.DevuelveUsuariosBD, New Filter)
        DirectCast(Grid.Columns("IDUsuario").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(CmbUsuario.DataSource, String.Empty)
    End Sub

    ''' <summary>
    ''' Returns True only when both filter boxes are set and every grid record belongs to that
    ''' number and revision. Every other path falls out of the function and returns the default
    ''' False. An empty grid returns False with no message.
    ''' </summary>
    Private Function DatosValidos() As Boolean
        ' Or evaluates both sides. A non-numeric revision fails the check just as an empty one
        ' does, but focus moves only for an empty box.
        If Len(Me.advNumOferta.Text) = 0 Or Not IsNumeric(Me.txtRevOferta.Text) Then
            ExpertisApp.GenerateMessage("Para ejecutar esta acción debe filtrar los datos por un Número y Revisión de Oferta ")
            If Len(Me.advNumOferta.Text) = 0 Then
                Me.advNumOferta.Focus()
            ElseIf Len(Me.txtRevOferta.Text) = 0 Then
                Me.txtRevOferta.Focus()
            End If
        Else
            If Me.Grid.RecordCount > 0 Then
                Dim dtDatosFiltrados As New DataView(DirectCast(Me.Grid.DataSource, DataTable))
                Dim f As New Filter

                f.Add(New StringFilterItem("NumOferta", Me.advNumOferta.Text))
                f.Add(New NumberFilterItem("RevOferta", Me.txtRevOferta.Text))

                ' Rebuilds the number/revision condition as an ADO row filter over a view of the
                ' grid's table, counting how many loaded rows actually match.
                dtDatosFiltrados.RowFilter = f.Compose(New AdoFilterComposer)

                ' Example: 5 grid records with 5 matching gives True; if only 3 match, the grid
                ' mixes offers and the action is refused.
                If dtDatosFiltrados.Count = Me.Grid.RecordCount Then
                    Return True
                Else
                    ExpertisApp.GenerateMessage("Para ejecutar esta acción debe filtrar los datos por un Número y Revisión de Oferta ")
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Sends the IDLineaOfertaDetalle values of the checked lines to
    ''' OfertaComercialDetalle.ActualizarCliente. If any client rows come back, it re-queries and
    ''' offers to open the client form for the first one.
    ''' </summary>
    Private Sub ActualizarCliente()
        If Me.RecordsState = Engine.UI.RecordsState.Modified Then
            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.")
            Exit Sub
        End If

        ' Unsaved edits block the action above; an unfiltered or mixed grid blocks it here.
        If Not DatosValidos() Then Exit Sub

        Dim dtMarcados As DataTable
        Dim bEstaVacio As Boolean
        Dim bNoPuedeActualizar As Boolean
        Dim drFila As DataRow
        Dim bCrearCliente As Boolean

        ' CheckedRecords is a separate table, so removing rows from it below does not touch the
        ' grid's data.
        dtMarcados = Me.Grid.CheckedRecords

        If dtMarcados Is Nothing OrElse dtMarcados.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas para el proceso.")
            Exit Sub
        End If

        ' Select() returns an array snapshot, which lets rows be removed from the table inside the
        ' loop without breaking enumeration.
        For Each drFila In dtMarcados.Select()
            If Length(drFila("IDCliente")) = 0 Then
                dtMarcados.Rows.Remove(drFila)
                bNoPuedeActualizar = True
            End If
        Next

        ' The question appears only if at least one row was dropped. Answering No stops the
        ' action; answering Yes continues with the remaining rows.
        If bNoPuedeActualizar AndAlso ExpertisApp.GenerateMessage("Sólo se incluyen aquellas Ofertas que tengan asignado un Cliente. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            bEstaVacio = True
        End If

        If Not bEstaVacio Then
            If dtMarcados.Rows.Count > 0 Then
                Dim dr As DataRow = dtMarcados.Rows(0)

                'Actualizo información del Cliente
                Dim iLineasOferta() As Integer = {}
                For Each dr In dtMarcados.Rows
                    ' Grows the array one slot per row: starting from {} UBound is -1, so the
                    ' first pass makes UBound 0 and stores into index 0.
                    ReDim Preserve iLineasOferta(UBound(iLineasOferta) + 1)
                    iLineasOferta(UBound(iLineasOferta)) = CInt(dr("IDLineaOfertaDetalle"))
                Next

                ' Runs the business call through ExpertisApp.ExecuteTask with the line ids; the
                ' returned table holds the affected clients.
                Dim dtClientes As DataTable = Engine.UI.ExpertisApp.ExecuteTask(Of Integer(), DataTable)(AddressOf OfertaComercialDetalle.ActualizarCliente, iLineasOferta)

                ' The grid is refreshed only when the task returned at least one client row.
                If Not dtClientes Is Nothing AndAlso dtClientes.Rows.Count > 0 Then
                    Me.UnCheckAllRecords()
                    Me.RetrieveData(DataProviderActions.Filtrando)

                    If bCrearCliente Then
                        ' Each | marker in the message text pairs with the trailing arguments in
                        ' order, here the quoted client id and then a line break.
                        If ExpertisApp.GenerateMessage("Proceso terminado. Se ha dado de alta el cliente |.|¿Desea abrir el mantenimiento de clientes?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, Quoted(CStr(dtClientes.Rows(0)("IDCliente"))), vbNewLine) = DialogResult.Yes Then
                            ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", dtClientes.Rows(0)("IDCliente")))
                        End If
                    Else
                        If ExpertisApp.GenerateMessage("Proceso terminado.|¿Desea abrir la ficha del cliente?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, vbNewLine) = DialogResult.Yes Then
                            ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", dtClientes.Rows(0)("IDCliente")))
                        End If
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No hay líneas que cumplan las condiciones para actualizar al cliente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guards and client pruning as ActualizarCliente. The first remaining row supplies the
    ''' defaults for the sales order dialog, and every remaining row becomes one entry of the order
    ''' process input.
    ''' </summary>
    Private Sub LanzarPedidoVenta()
        If Me.RecordsState = Engine.UI.RecordsState.Modified Then
            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.")
            Exit Sub
        End If

        If Not DatosValidos() Then Exit Sub

        Dim dtMarcados As DataTable
        Dim bEstaVacio As Boolean
        Dim bNoPuedeActualizar As Boolean
        Dim drFila As DataRow

        dtMarcados = Me.Grid.CheckedRecords

        If dtMarcados Is Nothing OrElse dtMarcados.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas para el proceso.")
            Exit Sub
        End If

        ' Lines without a client are removed from the checked set, since a sales order needs a
        ' client.
        For Each drFila In dtMarcados.Select()
            If Length(drFila("IDCliente")) = 0 Then
                dtMarcados.Rows.Remove(drFila)
                bNoPuedeActualizar = True
            End If
        Next

        If bNoPuedeActualizar AndAlso ExpertisApp.GenerateMessage("Sólo se generarán Pedidos de aquellas Ofertas que tengan asignado un Cliente. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            bEstaVacio = True
        End If

        If Not bEstaVacio Then
            If dtMarcados.Rows.Count > 0 Then
                Dim dr As DataRow = dtMarcados.Rows(0)
                ' Only the first checked line seeds the dialog; its values are taken as
                ' representative of the whole selection.
                Dim oDatosPedido As New LanzarPedidoInfo(dr)

                ' If the first line's data is not valid, nothing happens and no message is shown
                ' from this method.
                If oDatosPedido.DatosValidos Then
                    Dim frmPedido As New LanzarPedidoVenta(oDatosPedido)

                    ' Orders are generated only if the dialog closes with OK; cancelling leaves
                    ' the rows checked.
                    If frmPedido.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim oDatos As DataPrcCrearPedidoOfertaComercial

                        Dim drOT As DataOfertaComercial
                        Dim LstDatosPrcOferta() As Cyrinex.Expertis.Business.Negocio.DataOfertaComercial = {}

                        For Each dr In dtMarcados.Rows
                            ' Each entry carries its detail line and offer ids plus the customer
                            ' order reference and delivery date typed once in the dialog, so all
                            ' lines share them.
                            drOT = New DataOfertaComercial(CInt(dr("IDLineaOfertaDetalle")), CInt(dr("IDOfertaComercial")), frmPedido.PedidoCliente, frmPedido.FechaEntrega)
                            ' Length is the new upper bound, so this adds exactly one slot; the
                            ' next line fills it at Length - 1.
                            ReDim Preserve LstDatosPrcOferta(LstDatosPrcOferta.Length)
                            LstDatosPrcOferta(LstDatosPrcOferta.Length - 1) = drOT
                        Next

                        ' The counter chosen in the dialog is passed with the line list to the
                        ' process input.
                        oDatos = New DataPrcCrearPedidoOfertaComercial(LstDatosPrcOferta, frmPedido.IDContador, True)

                        ' Runs the sales order process synchronously and returns its log, which
                        ' TratarLog then presents as a sales order result.
                        Dim oProcessLog As LogProcess = New DataEngine().RunProcess(GetType(PrcCrearPedidoVentaOfertaComercial), oDatos)

                        CommonMembers.TratarLog(oProcessLog, enumTipoDocumentoCreado.PedidoDeVenta, True, True)

                        ' Checks are cleared and the same filter re-run so the grid shows the
                        ' updated line states.
                        Me.UnCheckAllRecords()
                        Me.RetrieveData(DataProviderActions.Filtrando)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No hay líneas que cumplan las condiciones para generar Pedidos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Function ValidarCliente(ByVal dr As DataRow) As Boolean
        If dr("IDCliente") = 0 AndAlso dr("IDEmpresa") = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Purchase counterpart of LanzarPedidoVenta. After client pruning, it also drops lines whose
    ''' provider currency differs, and the dialog only contributes a counter.
    ''' </summary>
    Private Sub LanzarPedidoCompra()
        If Me.RecordsState = Engine.UI.RecordsState.Modified Then
            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.")
            Exit Sub
        End If

        If Not DatosValidos() Then Exit Sub

        Dim dtMarcados As DataTable
        Dim bEstaVacio As Boolean
        Dim bNoPuedeActualizar As Boolean
        Dim drFila As DataRow

        dtMarcados = Me.Grid.CheckedRecords

        If dtMarcados Is Nothing OrElse dtMarcados.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas para el proceso.")
            Exit Sub
        End If

        For Each drFila In dtMarcados.Select()
            If Length(drFila("IDCliente")) = 0 Then
                dtMarcados.Rows.Remove(drFila)
                bNoPuedeActualizar = True
            End If
        Next

        If bNoPuedeActualizar AndAlso ExpertisApp.GenerateMessage("Sólo se generarán Pedidos de aquellas Ofertas que tengan asignado un Cliente. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            bEstaVacio = True
        End If

        If Not bEstaVacio Then
            ' Removes mismatched-currency rows from dtMarcados itself and returns True only when
            ' the user declines to continue.
            bEstaVacio = ComprobarMonedaProveedor(dtMarcados)

            ' If the pruning empties the table, the method ends without a message.
            If Not bEstaVacio AndAlso dtMarcados.Rows.Count > 0 Then
                Dim dr As DataRow = dtMarcados.Rows(0)
                Dim oDatosPedido As New LanzarPedidoInfo(dr)

                If oDatosPedido.DatosValidos Then
                    Dim frmPedido As New LanzarPedidoCompra(oDatosPedido)

                    If frmPedido.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim oDatos As DataPrcCrearPedidoOfertaComercial

                        Dim iLineasOferta() As Integer = {}
                        Dim drOT As DataOfertaComercial
                        Dim LstDatosPrcOferta() As Cyrinex.Expertis.Business.Negocio.DataOfertaComercial = {}

                        For Each dr In dtMarcados.Rows
                            ReDim Preserve iLineasOferta(UBound(iLineasOferta) + 1)
                            iLineasOferta(UBound(iLineasOferta)) = CInt(dr("IDLineaOfertaDetalle"))
                        Next

                        For Each dr In dtMarcados.Rows
                            ' Unlike the sales path, entries carry only the detail line and offer
                            ' ids, with no order reference or delivery date.
                            drOT = New DataOfertaComercial(CInt(dr("IDLineaOfertaDetalle")), CInt(dr("IDOfertaComercial")))
                            ReDim Preserve LstDatosPrcOferta(LstDatosPrcOferta.Length)
                            LstDatosPrcOferta(LstDatosPrcOferta.Length - 1) = drOT
                        Next

                        oDatos = New DataPrcCrearPedidoOfertaComercial(LstDatosPrcOferta, frmPedido.IDContador, True)

                        ' Same flow as the sales path, but running the purchase order process and
                        ' logging the result as purchase orders.
                        Dim oProcessLog As LogProcess = New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraOfertaComercial), oDatos)

                        CommonMembers.TratarLog(oProcessLog, enumTipoDocumentoCreado.PedidoDeCompra, True, True)

                        Me.UnCheckAllRecords()
                        Me.RetrieveData(DataProviderActions.Filtrando)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes every checked row whose provider currency on the offer differs from the provider
    ''' master, and lists each affected provider once in the warning. Returns True only if the user
    ''' answers No.
    ''' </summary>
    Private Function ComprobarMonedaProveedor(ByVal dtMarcados As DataTable) As Boolean
        Dim sCodProvMoneda As String = String.Empty
        Dim iProvMonDifCount As Integer = 0
        Dim htProveedores As New Hashtable
        Dim dr As DataRow

        ' Iterates a snapshot so rows can be removed from dtMarcados while looping.
        For Each dr In dtMarcados.Select()
            ' Appending String.Empty turns DBNull into an empty string before comparing, and
            ' Option Compare Text makes the comparison case-insensitive.
            If dr("IDMonedaProveedor") & String.Empty <> dr("MonedaProv") & String.Empty Then
                'Almacenar el listado
                If Not htProveedores.ContainsKey(dr("IDProveedor")) Then
                    ' The hashtable keeps each provider to one entry. Example: mismatches for P1,
                    ' P1 and P2 give the list "P1, P2", a count of 2, and all three rows removed.
                    If Length(sCodProvMoneda) > 0 Then sCodProvMoneda = sCodProvMoneda + ", "
                    sCodProvMoneda = sCodProvMoneda + dr("IDProveedor")
                    htProveedores(dr("IDProveedor")) = dr("IDProveedor")
                    iProvMonDifCount = iProvMonDifCount + 1
                End If
                ' Every mismatched row is removed, including ones whose provider is already
                ' listed.
                dtMarcados.Rows.Remove(dr)
            End If
        Next

        ' The count selects the plural or singular wording; in both, the provider list fills the
        ' first | and a line break fills the second.
        If Length(sCodProvMoneda) > 0 Then
            If iProvMonDifCount > 1 Then
                'Mensaje para avisar de los proveedores que tienen moneda diferente -> sCodProvMoneda
                If ExpertisApp.GenerateMessage("Los Proveedores | tienen una moneda diferente en el detalle de la Oferta y en el maestro Proveedor.|No se tendrán en cuenta en la generación de Pedidos de Compra. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, sCodProvMoneda, vbNewLine) = DialogResult.No Then
                    Return True
                End If
            Else
                'Mensaje para avisar del proveedor que tienen moneda diferente -> sCodProvMoneda
                If ExpertisApp.GenerateMessage("El Proveedor | tiene una moneda diferente en el detalle de la Oferta y en el maestro Proveedor.|No se tendrá en cuenta en la generación de Pedidos de Compra. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, sCodProvMoneda, vbNewLine) = DialogResult.No Then
                    Return True
                End If
            End If
            ' Continuing, or finding no mismatch at all, returns False so the caller carries on
            ' with the remaining rows.
            Return False
        End If
        Return False
    End Function

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        DefaultListValues()
    End Sub

    ''' <summary>
    ''' Highlights each of the three state cells with the grid's Pendiente style when its value
    ''' equals that enum's Pendiente member; other values keep the default style.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.Cells("EstadoCliente").Value = enumocdEstadoCliente.Pendiente Then
            e.Row.Cells("EstadoCliente").FormatStyle = Me.Grid.FormatStyles("Pendiente")
        End If

        If e.Row.Cells("EstadoCompra").Value = enumocdEstadoCompraVenta.Pendiente Then
            e.Row.Cells("EstadoCompra").FormatStyle = Me.Grid.FormatStyles("Pendiente")
        End If

        If e.Row.Cells("EstadoVenta").Value = enumocdEstadoCompraVenta.Pendiente Then
            e.Row.Cells("EstadoVenta").FormatStyle = Me.Grid.FormatStyles("Pendiente")
        End If
    End Sub

    ''' <summary>
    ''' Only the check column is always editable. The provider and delivery date cells can be edited
    ''' only on rows whose LanzarCompra is true, and every other column is cancelled.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDProveedor"
                If Me.Grid.Value("LanzarCompra") Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    e.Column.EditType = Janus.Windows.GridEX.EditType.Combo
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Automatic
                    e.Cancel = True
                End If
            Case "FechaEntrega"
                If Me.Grid.Value("LanzarCompra") Then
                    e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                Else
                    e.Cancel = True
                End If
            Case Else
                ' Cancel is True for every key except the check column, whatever the column.
                e.Cancel = e.Column.Key <> "Expertis.Check"
        End Select
    End Sub

    ''' <summary>
    ''' Opens the offer only when the click lands on a cell value in the AbrirOferta column; clicks
    ''' on headers or empty areas fall through.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim ga As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()

        Select Case ga
            Case Janus.Windows.GridEX.GridArea.CellValue
                Dim oColumna As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint()

                If Not IsNothing(oColumna) Then
                    If oColumna.Key = "AbrirOferta" Then AbrirOferta()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Acts on the grid's current row. Group or other non-record rows, and rows whose
    ''' IDOfertaComercial is not numeric, are ignored.
    ''' </summary>
    Private Sub AbrirOferta()
        Dim oRow As Janus.Windows.GridEX.GridEXRow = Me.Grid.GetRow

        If oRow.RowType = Janus.Windows.GridEX.RowType.Record AndAlso IsNumeric(oRow.Cells("IDOfertaComercial").Value) Then
            ExpertisApp.OpenForm("OFERCON", New StringFilterItem("IDOfertaComercial", oRow.Cells("IDOfertaComercial").Value))
        End If
    End Sub

    ''' <summary>
    ''' Builds the query from every filter control. The date pickers bound FechaValidez from below
    ''' and FechaOferta from both sides.
    ''' </summary>
    Private Sub CITratamientoOferta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("NumOferta", FilterOperator.Equal, Me.advNumOferta.Text, FilterType.String)
        e.Filter.Add("RevOferta", FilterOperator.Equal, Me.txtRevOferta.Text)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advCliente.Text, FilterType.String)
        e.Filter.Add("IDConcepto", FilterOperator.Equal, Me.advConcepto.Text, FilterType.String)
        e.Filter.Add("IDUsuarioOferta", FilterOperator.Equal, Me.CmbUsuario.Value, FilterType.Guid)
        e.Filter.Add("IDTipoOferta", FilterOperator.Equal, Me.advTipoOferta.Text, FilterType.String)
        e.Filter.Add("IDEstadoOferta", FilterOperator.Equal, Me.cboEstado.Value, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)

        e.Filter.Add("FechaValidez", FilterOperator.MoreOrEqual, Me.cbxFechaValidez.Value, FilterType.Date)
        e.Filter.Add("FechaOferta", FilterOperator.LessOrEqual, Me.cbxFechaOfMenorQue.Value, FilterType.Date)
        e.Filter.Add("FechaOferta", FilterOperator.MoreOrEqual, Me.cbxFechaOfMayorQue.Value, FilterType.Date)

        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.advCentroGestion.Text, FilterType.String)

        If Me.cboActualizarCliente.Value <> enumBoolean.Todos Then e.Filter.Add("ActualizarCliente", FilterOperator.Equal, Me.cboActualizarCliente.Value, FilterType.Boolean)
        ' The LanzarCompra and LanzarVenta conditions filter on whether the combo equals SI.
        If Me.cboLanzarCompra.Value <> enumBoolean.Todos Then e.Filter.Add("LanzarCompra", FilterOperator.Equal, Me.cboLanzarCompra.Value = enumBoolean.SI, FilterType.Boolean)
        If Me.cboLanzarVenta.Value <> enumBoolean.Todos Then e.Filter.Add("LanzarVenta", FilterOperator.Equal, Me.cboLanzarVenta.Value = enumBoolean.SI, FilterType.Boolean)
    End Sub

    ''' <summary>
    ''' Copies the revision of the first selected offer into the revision box, so picking an offer
    ''' fills both fields that DatosValidos requires.
    ''' </summary>
    Private Sub advNumOferta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advNumOferta.SelectionChanged
        Me.txtRevOferta.Text = e.Selected.Rows(0).Item("RevOferta")
    End Sub


End Class
