' Adds the sales-order maintenance form's actions and event handlers. They generate a
' purchase-order proposal from the current order, open related maintenance or query forms filtered
' by the current header or grid line, and refresh header state on each navigation. Navigation
' checks customer risk and shows or hides the EDI tab. For selected records it also rebuilds the
' delivery-note/invoice tree and the purchase/sales tracking, then reapplies the current tab's
' behaviour through the tab click handler. Most actions read CurrentRow or the current line of
' gridLineaPedido, so they assume a record is loaded.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.Disponibilidad
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " RC "

#End Region

#Region " Acciones para generar Pedido Compra "

    'Acción "Generar Pedido de Compra" en la zona de Pedidos Proveedor
    Protected Overridable Sub CrearPedidoCompra()
        ' Builds a purchase-order proposal for the whole current sales order, but first refuses
        ' when any partially served line uses a double internal unit.
        Dim tbl As DataTable
        Dim linead As Integer

        tbl = DirectCast(Me.gridLineaPedido.DataSource, DataTable)
        linead = 0
        ' linead becomes 1 only when the grid's table exists and has rows; with Option Strict Off
        ' the integer is then tested directly as a boolean.
        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            linead = 1
        End If
        If linead Then
            Dim f As Filter, strFiltro As String, select_reg() As DataRow
            f = New Filter
            ' The two filter items select lines whose IDUDInterna2 is not null and whose Estado is
            ' partially served. They are composed into an ADO expression so DataTable.Select can
            ' apply them to the raw table.
            f.Add(New IsNullFilterItem("IDUDInterna2", False))
            f.Add(New NumberFilterItem("Estado", enumpvlEstado.pvlParcialmenteServido))
            strFiltro = f.Compose(New AdoFilterComposer)
            select_reg = tbl.Select(strFiltro)
            If Not select_reg Is Nothing AndAlso select_reg.Length > 0 Then
                ExpertisApp.GenerateMessage("En el pedido hay líneas Parcialmente Servidas con artículos con gestión de stock con doble unidad." & vbNewLine _
                & "No es posible realizar el Pedido de Compra.")
                Exit Sub
            End If
        End If

        Dim dataPedVenta As List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta)
        Dim da As DataPrcPropuestaPedidoCompraDesdePedidoVenta
        Dim dTblPedCompra As DataTable
        Dim frm As PropuestaPedido

        dataPedVenta = New List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta)
        da = New DataPrcPropuestaPedidoCompraDesdePedidoVenta
        ' Only one entry is sent to the process, carrying the current order ID with PedidoCompleto
        ' set to True. The returned table holds the proposed purchase lines.
        da.IDPedido = CInt(CurrentRow("IDPedido"))
        da.PedidoCompleto = True
        dataPedVenta.Add(da)
        dTblPedCompra = New DataEngine().RunProcess(GetType(PrcPropuestaPedidoCompraDesdePedidoVenta), dataPedVenta)

        frm = New PropuestaPedido()
        frm.Text = "Pedidos de compra generados"
        frm.DataSource = dTblPedCompra
        ' Compares all rows of the sales lines table, not the filtered view, with the proposed
        ' rows. Fewer proposed rows mean some articles were dropped as non-purchase. For example,
        ' 5 sales lines and 3 proposed rows trigger the warning, while 5 and 5 show the proposal
        ' directly.
        If tbl.Rows.Count <> dTblPedCompra.Rows.Count AndAlso dTblPedCompra.Rows.Count > 0 Then
            Dim res As Boolean
            res = ExpertisApp.GenerateMessage("Algunos artículos no son de tipo compra, el pedido de compra se creará sin los artículos que " & _
                                              "no sean de tipo compra. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes
            If res Then
                If frm.ShowDialog() = DialogResult.OK Then
                    ' Resets mSeguimiento before calling SeguimientoCompraVenta, the same pairing
                    ' the Seguimiento2 tab click uses.
                    mSeguimiento = False
                    Me.SeguimientoCompraVenta()
                End If
            End If
        Else
            ' This branch covers equal counts or zero proposed rows; only the zero case shows the
            ' error.
            If dTblPedCompra.Rows.Count <> 0 Then

                If frm.ShowDialog() = DialogResult.OK Then
                    mSeguimiento = False
                    Me.SeguimientoCompraVenta()
                End If
            ElseIf dTblPedCompra.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("Ningún artículo perteneciente al Pedido de Venta es de tipo Compra. No se puede proceder a " & _
                                         "realizar el Pedido de Compra. " & _
                                         "Revise los articulos, por favor.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

#End Region

#Region "  Acciones para generar DAA's "


#End Region

#Region " Manejadores eventos controles "

    ''' <summary>
    ''' Opens form DFVD with the header's customer as the only parameter, and does nothing when no
    ''' customer is set.
    ''' </summary>
    Protected Overridable Sub AbrirConsultaPreciosFacturas()
        If Length(CurrentRow("IDCliente")) > 0 Then
            Dim parametros As New Hashtable
            parametros.Add("IDCliente", CurrentRow("IDCliente"))
            ExpertisApp.OpenForm( _
                "DFVD", _
                Nothing, _
                parametros)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as AbrirConsultaPreciosFacturas, but opens form EAVD.
    ''' </summary>
    Protected Overridable Sub AbrirConsultaPreciosAlbaranes()
        If Length(CurrentRow("IDCliente")) > 0 Then
            Dim parametros As New Hashtable
            parametros.Add("IDCliente", CurrentRow("IDCliente"))
            ExpertisApp.OpenForm( _
                "EAVD", _
                Nothing, _
                parametros)
        End If
    End Sub

#End Region

#Region " Acciones DAA "

    ''' <summary>
    ''' With no DAA linked, opens the selection dialog seeded with the customer, shipping address
    ''' and order. Otherwise it offers to open the existing DAA's maintenance filtered by its Guid.
    ''' </summary>
    Protected Overridable Sub AccionGenerarDAA()
        If IsDBNull(Me.CurrentRow("IDDAA")) Then
            Dim dlg As frmSelectDaa

            dlg = New frmSelectDaa
            dlg.IDCliente = CStr(Me.CurrentRow("IDCliente"))
            dlg.IDDireccionEnvioAV = CInt(Me.CurrentRow("IDDireccionEnvio"))
            dlg.IDPedido = CInt(Me.CurrentRow("IDPedido"))
            dlg.ShowDialog()

        Else
            If ExpertisApp.GenerateMessage("Este Pedido ya tiene asociado un DAA existente." + _
                                         " ¿Desea cargar su mantenimiento?", _
                                         MessageBoxButtons.YesNo, _
                                         MessageBoxIcon.Information) = DialogResult.Yes Then
                ExpertisApp.OpenForm( _
                        "BDGDAA", _
                        New GuidFilterItem("IDDAA", FilterOperator.Equal, CurrentRow("IDDAA")))
            End If
        End If
    End Sub

#End Region

#Region "ACCIONES"
    ''' <summary>
    ''' Opens article maintenance for the current grid line only when that line has an article. The
    ''' next three methods follow the same pattern for offer, program and promotion keys.
    ''' </summary>
    Protected Overridable Sub CargarMantenimientoArticulo()
        With Me.gridLineaPedido
            If Length(.Value("IDArticulo")) > 0 Then
                ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", .Value("IDArticulo")))
            End If
        End With
    End Sub

    Protected Overridable Sub CargarMantenimientoOfertaComercial()
        With Me.gridLineaPedido
            If Length(.Value("IDOfertaComercial")) > 0 Then
                ExpertisApp.OpenForm("OFERCON", New StringFilterItem("IDOfertaComercial", .Value("IDOfertaComercial")))
            End If
        End With
    End Sub

    Protected Overridable Sub CargarMantenimientoProgramas()
        With Me.gridLineaPedido
            If Length(.Value("IDPrograma")) > 0 Then
                ExpertisApp.OpenForm("MNTPROGCOM", New StringFilterItem("IDPrograma", .Value("IDPrograma")))
            End If
        End With
    End Sub

    Protected Overridable Sub CargarMantenimientoPromociones()
        With Me.gridLineaPedido
            If Length(.Value("IDPromocion")) > 0 Then
                ExpertisApp.OpenForm("PROM", New StringFilterItem("IDPromocion", .Value("IDPromocion")))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Passes the current line's article, description and warehouse as parameters.
    ''' </summary>
    Protected Overridable Sub VerDisponibilidad()
        Dim param As Hashtable
        param = New Hashtable
        With Me.gridLineaPedido
            param("IDArticulo") = .GetValue("IdArticulo")
            param("DescArticulo") = .GetValue("DescArticulo")
            param("IDAlmacen") = .GetValue("IDAlmacen")
        End With
        ' An open DISP form is closed first so that reopening it applies the new parameters.
        If ExpertisApp.IsFormOpen("DISP") Then
            ExpertisApp.CloseForm("DISP")
        End If
        ExpertisApp.OpenForm("DISP", , param)
    End Sub

    ''' <summary>
    ''' Runs only for lines with an evaluator. The current grid row, article and ordered quantity
    ''' are stored in form fields so FrmActionClosed can work with them once the evaluator form is
    ''' disposed.
    ''' </summary>
    Protected Overridable Sub AbrirEvaluacion()
        If Length(Me.gridLineaPedido.GetValue("IDEvaluador")) > 0 Then
            mintRow = Me.gridLineaPedido.Row
            mOriginalValueArticulo = CStr(Me.gridLineaPedido.Value("IDArticulo"))
            mOriginalValueQPedida = CInt(Me.gridLineaPedido.Value("QPedida"))
            mIDArticuloConfig = CStr(Me.gridLineaPedido.Value("IDArticulo"))
            ' Grid update on leave is turned off before the evaluator form takes focus.
            Me.gridLineaPedido.UpdateOnLeave = False
            Dim frm As Object
            Dim dataParameters As Hashtable = New Hashtable()
            dataParameters("NoNavegar") = True
            frm = ExpertisApp.OpenForm("EVALUADOR", New NumberFilterItem("IDEvaluador", Me.gridLineaPedido.GetValue("IDEvaluador")), dataParameters)
            ' OpenForm returns Object, so it is cast to Form to subscribe to Disposed.
            AddHandler DirectCast(frm, System.Windows.Forms.Form).Disposed, AddressOf FrmActionClosed
        End If
    End Sub

#End Region

#Region " Eventos de la clase "

    ''' <summary>
    ''' Skips all work when no data or current row is loaded.
    ''' </summary>
    Protected Overridable Sub MntoPedidoVenta_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Me.CurrentData() IsNot Nothing AndAlso Me.CurrentRow IsNot Nothing Then
            GetEjercicioPredeterminado()
            pctPeligro.Visible = False
            If advIDCliente.TextLength > 0 Then
                Dim objeto As New Cyrinex.Expertis.Application.ERP.CommonClasses.RiesgoCliente
                ' The risk picture is shown only when CompruebaRiesgo returns an object whose
                ' SuperaRiesgo is set; otherwise it stays hidden from the reset above.
                Dim do_ As Cyrinex.Expertis.Business.Negocio.RiesgoCliente = objeto.CompruebaRiesgo(CStr(advIDCliente.Value), Nothing)
                If Not do_ Is Nothing AndAlso do_.SuperaRiesgo Then
                    pctPeligro.Visible = True
                End If
            End If
            ' The EDI tab follows the order's EDI check box, the same rule chkEDI_CheckedChanged
            ' applies when the box is toggled.
            Me.TabPedidos.TabPages("EDI").TabVisible = Me.chkEDI.Checked
            ' Supplier delivery control, tracking, the generated-documents tree and the
            ' delivery-note/invoice check run only for an existing selected order, not a new one.
            If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Selected Then
                'Si estoy ejecutando la navegación sobre un Pedido Seleccionado(no nuevo)
                'y permito el guardado de pedidos proveedor, entonces habilito el
                'Grid de PedidosProveedor para poder editarlo:
                ControlEntregaProveedor()

                Me.SeguimientoCompraVenta()
                ElementosGenerados()
                Me.ComprobarAlbaranesFacturas()
            End If
            ' Calling the click handler directly reapplies the line filter or tracking for
            ' whichever tab is already selected.
            TabPedidos_Click(TabPedidos, New EventArgs)
            Me.LoadGridDefaultValues()
        End If
    End Sub

    Protected Overridable Sub chkEDI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEDI.CheckedChanged
        Me.TabPedidos.TabPages("EDI").TabVisible = Me.chkEDI.Checked
    End Sub

    Protected Overridable Sub TabPedidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPedidos.Click
        ' On the lines tab, the pending filter is applied to the table's DefaultView. On
        ' Seguimiento2, mSeguimiento is reset before tracking is recomputed.
        Select Case Me.TabPedidos.SelectedTab.Key
            Case "Lineas"
                CType(Me.gridLineaPedido.DataSource, DataTable).DefaultView.RowFilter = Me.FiltroLineasDePedido.Compose(New AdoFilterComposer)
            Case "Seguimiento2"
                Me.mSeguimiento = False
                Me.SeguimientoCompraVenta()
        End Select
    End Sub

    Protected Overridable Sub TabPedidos_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabPedidos.SelectedTabChanged
        ' Unlike the Seguimiento2 click, this calls SeguimientoCompraVenta without resetting
        ' mSeguimiento.
        Me.SeguimientoCompraVenta()
    End Sub

#End Region

#Region " Funciones Llamadas desde Eventos "

    ''' <summary>
    ''' With chkPendientes unchecked the filter stays empty, so the composed RowFilter shows every
    ''' line. When checked, it adds NotEqual conditions on Estado against the closed and served
    ''' states.
    ''' </summary>
    Protected Overridable Function FiltroLineasDePedido() As Filter
        Dim f As New Filter

        If Me.chkPendientes.Checked Then
            f.Add("Estado", FilterOperator.NotEqual, enumpvlEstado.pvlCerrado)
            f.Add("Estado", FilterOperator.NotEqual, enumpvlEstado.pvlServido)
        End If

        Return f
    End Function

#End Region

#Region " DAA "


#End Region

#Region " Albarán/Factura "

    ''' <summary>
    ''' Rebuilds TreGenerados with one node per delivery note of the order and child nodes for its
    ''' invoices. Each node's Tag holds the document ID.
    ''' </summary>
    Protected Overridable Sub ElementosGenerados()
        Dim treNode As TreeNode
        Dim row As DataRow
        Dim dtElementos As DataTable
        Dim oDataEngine As DataEngine

        ' Si no existe el pedido, no seguimos
        If Length(Me.CurrentRow("IDPedido")) = 0 Then Exit Sub

        ' Eliminamos los nodos
        Me.TreGenerados.Nodes.Clear()

        ' The tree is re-enabled in case it was disabled.
        If Me.TreGenerados.Enabled = False Then
            Me.TreGenerados.Enabled = True
        End If

        Me.TreGenerados.ImageList = Me.ImageList1
        oDataEngine = New DataEngine
        ' Delivery notes come from TreeViewPedidoAlbaran filtered by the order and sorted by
        ' NAlbaran.
        dtElementos = oDataEngine.RetrieveData("TreeViewPedidoAlbaran", Nothing, New NumberFilterItem("IdPedido", CurrentRow("IDPedido")), "NAlbaran")

        If dtElementos.Rows.Count > 0 Then
            Me.TreGenerados.Visible = True
            For Each row In dtElementos.Rows
                ' Node text is the translated label plus the document number, for example
                ' "Albarán: " followed by NAlbaran.
                treNode = TreGenerados.Nodes.Add(ExpertisApp.Traslate("Albarán") & ": " & row("NAlbaran"))
                treNode.Tag = row("IDAlbaran")

                ' Image index 0 marks delivery notes and 1 marks invoices, taken from ImageList1.
                treNode.ImageIndex = 0
                treNode.SelectedImageIndex = 0

                ' Facturas del pedido de venta
                Dim node As TreeNode
                Dim filtro As Filter = New Filter
                Dim dtFactura As DataTable

                ' Invoices are filtered by both the delivery note and the order.
                filtro.Add(New NumberFilterItem("IdAlbaran", row("IDAlbaran")))
                filtro.Add(New NumberFilterItem("IdPedido", CurrentRow("IDPedido")))

                dtFactura = oDataEngine.RetrieveData("TreeViewPedidoAlbaranFactura", Nothing, filtro, "NFactura")
                If dtFactura.Rows.Count > 0 Then
                    For Each rowFactura As DataRow In dtFactura.Rows
                        node = treNode.Nodes.Add(ExpertisApp.Traslate("Factura") & ": " & rowFactura("NFactura"))

                        node.Tag = rowFactura("IDFactura")
                        node.ImageIndex = 1
                        node.SelectedImageIndex = 1
                    Next
                End If
            Next
        Else
            ' With no delivery notes the tree is hidden rather than left empty.
            Me.TreGenerados.Visible = False
        End If

        ' Every branch is expanded so invoices show without clicking.
        Me.TreGenerados.ExpandAll()
        Me.TreGenerados.Refresh()
    End Sub

#End Region

#Region " Valores por defecto de las líneas "

    ''' <summary>
    ''' When the typed article is not in the list, the typed text is sent to
    ''' AlbaranVentaLinea.BuscarArticulo as a task. The IDArticulo it returns is written back into
    ''' the line's article cell, with Cancel and Handled left False.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles gridLineaPedido.AdvSearchNotInList
        Select Case e.Key
            Case "IDArticulo"
                e.Cancel = False
                e.Handled = False
                MDatArt = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of String, AlbaranVentaLinea.DataBuscarArt)(AddressOf AlbaranVentaLinea.BuscarArticulo, CStr(e.Value))
                Me.gridLineaPedido.SetValue("IDArticulo", MDatArt.IDArticulo)
        End Select
    End Sub

#End Region

#Region " Variables para Evaluador "

#End Region

End Class
