' Handles the sales order maintenance form's record events, business rule calls and secondary
' panels; with Option Compare Text, string comparisons in this file ignore case. Record events
' lock or unlock the order number, check customer credit risk and refresh tabs. BusinessCalling
' fills the rule context and saves the line's price and discounts, and BusinessCalled compares
' them with the result and can restore them. OnRecordUpdated and SeguimientoCompraVenta report
' intercompany purchase/sale links, sharing the database list cached in mDataBases.
' Double-clicking the generated-documents tree opens the related delivery note or invoice form.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports SUPER = Cyrinex.Expertis.Application.ERP.PedidoVenta.MntoPedidoVenta
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Imports System.ComponentModel

Partial Public Class MntoPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Returns True on every path, so callers read the address from strDireccion, which stays empty
    ''' when no customer is entered or no address row comes back.
    ''' </summary>
    Protected Overridable Function DireccionEnvio(ByRef strDireccion As String) As Boolean
        'Obtine la dirección de envío del grupo de clientes del cliente o del propio cliente
        Dim objData As DataTable
        DireccionEnvio = False
        strDireccion = String.Empty
        ' Len of the text is used as a Boolean: any nonzero length counts as True.
        If Len(Me.advIDCliente.Text) Then
            'Obtengo el grupo al que pertecnece el cliente
            Dim dataGrupoCliente As New Cliente.DataGrupoCliente
            dataGrupoCliente.IDCliente = Me.advIDCliente.Text
            dataGrupoCliente.TipoGrupo = "Direccion"
            ' Asks for the customer's group of type "Direccion"; an empty result means the
            ' customer belongs to no such group.
            Dim strGrupoClientes As String = ExpertisApp.ExecuteTask(Of Cliente.DataGrupoCliente, String)(AddressOf Cliente.Grupo, dataGrupoCliente)
            If strGrupoClientes <> String.Empty Then
                Dim dataDirEnv As New ClienteDireccion.DataDirecEnvio
                ' The group ID goes into IDCliente, so a grouped customer gets the group's
                ' shipping address instead of its own.
                dataDirEnv.IDCliente = strGrupoClientes
                dataDirEnv.TipoDireccion = Business.BusinessEnum.enumcdTipoDireccion.At
                objData = ExpertisApp.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable) _
                    (AddressOf ClienteDireccion.ObtenerDireccionEnvio, dataDirEnv)
            Else
                Dim dataDirEnv As New ClienteDireccion.DataDirecEnvio
                dataDirEnv.IDCliente = Me.advIDCliente.Text
                dataDirEnv.TipoDireccion = Business.BusinessEnum.enumcdTipoDireccion.At
                objData = ExpertisApp.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable) _
                    (AddressOf ClienteDireccion.ObtenerDireccionEnvio, dataDirEnv)
            End If
            If Not objData Is Nothing Then
                ' Only the first returned row is used, taking its IDDireccion.
                If objData.Rows.Count Then
                    strDireccion = objData.Rows(0)("IDDireccion")
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Called when a new record is being added, so both intercompany checkboxes start disabled.
    ''' </summary>
    Protected Overridable Sub ControlEntregaProveedor()
        Me.chkEmpresaGrupo.Enabled = False
        Me.chkEntregaProveedor.Enabled = False
    End Sub

    ''' <summary>
    ''' A new record gets an empty tracking tree and an editable order number;
    ''' MntoPedidoVenta_RecordUpdated makes the number read-only again.
    ''' </summary>
    Protected Overridable Sub MntoPedidoVenta_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        'Tras pulsar el botón de añadir ponemos a "false" los checks y sacamos
        'un elemento vacio la TreeView
        Me.tvwCompraVenta.Nodes.Clear()
        Me.ControlEntregaProveedor()

        Me.txtNPedido.ReadOnly = False
    End Sub

    ''' <summary>
    ''' First asks whether this order was generated from another company's purchase order
    ''' (TrazaPVSecundaria). Only when it was not does it ask whether this order itself started an
    ''' intercompany chain (TrazaPVPrincipal), showing at most one message.
    ''' </summary>
    Protected Overrides Sub OnRecordUpdated(ByVal e As System.EventArgs)
        Dim dtPVPrincipal As DataTable
        Dim strMsg As String
        dtPVPrincipal = ExpertisApp.ExecuteTask(Of Integer, DataTable) _
       (AddressOf GRPPedidoVentaCompraLinea.TrazaPVSecundaria, Me.CurrentRow("IDPedido"))
        If dtPVPrincipal.Rows.Count > 0 Then
            ' BaseDatos turns the database ID into its description, or into an empty string when
            ' it is not in the list.
            strMsg = "Este pedido está relacionado con el pedido de compra Nº " & dtPVPrincipal.Rows(0).Item("NPCPrincipal") & " de la empresa " & Quoted(BaseDatos(dtPVPrincipal.Rows(0).Item("IDBDPrincipal"))) & "."
            MessageBox.Show(strMsg, "Compra-Venta entre empresas", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            dtPVPrincipal = ExpertisApp.ExecuteTask(Of Integer, DataTable) _
       (AddressOf GRPPedidoVentaCompraLinea.TrazaPVPrincipal, Me.CurrentRow("IDPedido"))
            If dtPVPrincipal.Rows.Count > 0 Then
                ' IsNumeric is False for a null IDPVSecundaria, so this tells apart a chain that
                ' already has a secondary sales order from one that only has the purchase order.
                If IsNumeric(dtPVPrincipal.Rows(0).Item("IDPVSecundaria")) Then
                    strMsg = "Este pedido se sirve con el pedido Nº " & dtPVPrincipal.Rows(0).Item("NPVSecundaria") & " de la empresa " & Quoted(BaseDatos(dtPVPrincipal.Rows(0).Item("IDBDSecundaria"))) & "."
                    strMsg &= Chr(13) & Chr(10) & "¿Desea revisar el pedido de compra correspondiente?"
                    If MessageBox.Show(strMsg, "Compra-Venta entre empresas", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ' Answering Yes opens the purchase order form filtered on IDPCPrincipal.
                        ExpertisApp.OpenForm("MPEDC", New Engine.NumberFilterItem("IDPedido", (dtPVPrincipal.Rows(0).Item("IDPCPrincipal"))))
                    End If
                Else
                    strMsg = "Este pedido está relacionado con el pedido de compra Nº " & dtPVPrincipal.Rows(0).Item("NPCPrincipal") & "."
                    strMsg &= Chr(13) & Chr(10) & "¿Desea revisar el pedido de compra?"
                    If MessageBox.Show(strMsg, "Compra-Venta entre empresas", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ExpertisApp.OpenForm("MPEDC", New Engine.NumberFilterItem("IDPedido", (dtPVPrincipal.Rows(0).Item("IDPCPrincipal"))))
                    End If
                End If
            End If
        End If
        ' The base handler runs after any dialog has closed.
        MyBase.OnRecordUpdated(e)
    End Sub

    ''' <summary>
    ''' Loads the database list once into mDataBases and sorts its default view by IDBaseDatos.
    ''' DataView.Find needs that sort to search by key. An ID that is not found gives an empty
    ''' string.
    ''' </summary>
    Protected Overridable Function BaseDatos(ByVal IDBaseDatos As Guid) As String
        Dim intPos As Integer
        If mDataBases Is Nothing Then
            mDataBases = ExpertisApp.ExecuteTask(Of Object, DataTable) _
           (AddressOf Proveedor.ObtenerXDataBase, New Object)
            mDataBases.DefaultView.Sort = "IDBaseDatos"
        End If
        If Not mDataBases Is Nothing AndAlso mDataBases.Rows.Count > 0 Then
            intPos = mDataBases.DefaultView.Find(IDBaseDatos)
            If intPos >= 0 Then
                ' Appending String.Empty turns a null DescBaseDatos into an empty string instead
                ' of DBNull.
                Return mDataBases.DefaultView(intPos)("DescBaseDatos") & String.Empty
            End If
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' The fiscal year stored here is sent as IDEjercicio in the line context of
    ''' MntoPedidoVenta_BusinessCalling. It stays empty while the order date is blank.
    ''' </summary>
    Protected Overridable Sub GetEjercicioPredeterminado()
        ' Obtener ejercicio almacenado en variable para futuras validaciones
        mstrEjercicio = String.Empty
        If Len(cbxFechaPedido.Text) > 0 Then
            mstrEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, CDate(cbxFechaPedido.Text))
        End If
    End Sub

    'Cuando se carga por pedido de VentaLinea ó Cliente, se comprueba si el pedido viene de albaranes o facturas.
    Protected Overridable Sub ComprobarAlbaranesFacturas()
        ' GetNodeCount(True) counts nested nodes too, so the customer becomes read-only as soon as
        ' the order has any generated document.
        Me.advIDCliente.ReadOnly = IIf(Me.TreGenerados.GetNodeCount(True) <= 0, False, True)
    End Sub

    Protected Overridable Sub TreGenerados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreGenerados.DoubleClick

        ' A node whose FullPath has no "\" (the default tree path separator) is top-level and
        ' treated as a delivery note; its Tag carries the ID.
        If Not Me.TreGenerados.SelectedNode Is Nothing AndAlso InStr(1, TreGenerados.SelectedNode.FullPath, "\") = 0 Then
            Me.CargarMantenimientoAlbaranes(TreGenerados.SelectedNode.Tag)
        ElseIf Not Me.TreGenerados.SelectedNode Is Nothing AndAlso InStr(1, TreGenerados.SelectedNode.FullPath, "\", CompareMethod.Text) Then
            CargarMantenimientoFacturas(TreGenerados.SelectedNode.Tag)
        End If

    End Sub

    Protected Overridable Sub CargarMantenimientoFacturas(ByVal lngIdFactura As Integer)
        ' Zero or negative IDs open nothing.
        If lngIdFactura > 0 Then
            ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IdFactura", FilterOperator.Equal, lngIdFactura))
        End If
    End Sub

    Protected Overridable Sub CargarMantenimientoAlbaranes(ByVal strAlbaran As String)
        ' The delivery note ID arrives as text and is passed unchanged to the numeric filter.
        If Length(strAlbaran) > 0 Then
            ExpertisApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", FilterOperator.Equal, strAlbaran))
        End If
    End Sub

    ''' <summary>
    ''' The warning picture is only ever made visible here; this handler never hides it. After the
    ''' risk check the tabs and grid defaults are refreshed, and the order number is locked because
    ''' the record now exists.
    ''' </summary>
    Protected Overridable Sub MntoPedidoVenta_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated

        If Length(advIDCliente.Text) > 0 Then
            Dim objRiesgoCliente As New CommonClasses.RiesgoCliente
            Dim dtRiesgo As Cyrinex.Expertis.Business.Negocio.RiesgoCliente
            dtRiesgo = objRiesgoCliente.CompruebaRiesgo(advIDCliente.Value, Nothing)
            If Not dtRiesgo Is Nothing AndAlso dtRiesgo.SuperaRiesgo Then
                pctPeligro.Visible = True
            End If
        End If
        Me.TabPedidos_Click(Me.TabPedidos, New System.EventArgs)
        LoadGridDefaultValues()

        Me.txtNPedido.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Re-runs the tab handler for the new record, enables line entry and rebuilds the
    ''' generated-documents tree. ComprobarAlbaranesFacturas must run after ElementosGenerados
    ''' because it counts the tree's nodes.
    ''' </summary>
    Protected Overridable Sub MntoPedidoVenta_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        Me.TabPedidos_Click(Me.TabPedidos, New System.EventArgs)
        gridLineaPedido.Enabled = True
        ElementosGenerados()

        'Cuando se carga por pedido de VentaLinea/Cliente, se comprueba si el pedido viene de albaranes/facturas.
        ComprobarAlbaranesFacturas()

    End Sub

    Protected Overridable Sub CheckPendientes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPendientes.CheckedChanged
        ' While the form is initializing the filter is not applied. Otherwise the grid's
        ' DataSource must be a DataTable, or the DirectCast throws.
        If RecordsState <> Engine.UI.RecordsState.Initialize Then
            DirectCast(gridLineaPedido.DataSource, DataTable).DefaultView.RowFilter = FiltroLineasDePedido.Compose(New Engine.AdoFilterComposer)
        End If
    End Sub

    Protected Overridable Sub txtTextoPedido_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextoPedido.DoubleClick
        ' Appending String.Empty passes "" rather than Nothing to the editor. The text is
        ' reassigned only if it changed by an ordinal comparison, so an unchanged text does not
        ' raise a change. A form shown with ShowDialog is not disposed when it closes, hence the
        ' explicit Dispose.
        Dim frmTexto As New FormularioTexto

        frmTexto.Texto = txtTextoPedido.Text & String.Empty
        frmTexto.CrearObservaciones = True

        If frmTexto.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not String.Equals(txtTextoPedido.Text & String.Empty, frmTexto.Texto, System.StringComparison.Ordinal) Then
                txtTextoPedido.Text = frmTexto.Texto
            End If
        End If
        frmTexto.Dispose()
    End Sub

    Protected Overridable Sub TextoComercial_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextoComercial.DoubleClick
        ' Same edit dialog as txtTextoPedido_DoubleClick, applied to the commercial text.
        Dim frmTexto As New FormularioTexto

        frmTexto.Texto = txtTextoComercial.Text & String.Empty
        frmTexto.CrearObservaciones = True

        If frmTexto.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not String.Equals(txtTextoComercial.Text & String.Empty, frmTexto.Texto, System.StringComparison.Ordinal) Then
                txtTextoComercial.Text = frmTexto.Texto
            End If
        End If
        frmTexto.Dispose()
    End Sub

    Protected Overridable Sub SeguimientoCompraVenta()
        ' Builds the tree only when the "Seguimiento2" tab is selected and mSeguimiento is still
        ' False. Setting the flag, even when no rows came back, stops the query from running again
        ' on later visits.
        If Me.TabPedidos.SelectedTab.Key = "Seguimiento2" Then
            If Not mSeguimiento Then
                Dim dt As DataTable
                Dim ind As Integer
                Dim tn As TreeNodeCollection
                Dim Pedido As Integer
                Dim IndicePC As String
                Dim IndiceProveedor As String
                Dim IndicePV As String
                Dim IndiceEmptyPV As String

                Dim DatasetParent As TreeNode
                Dim DatasetChild As TreeNode
                Dim Fila As DataRow

                Me.tvwCompraVenta.Nodes.Clear()
                ' Rows are expected ordered by purchase order. A parent node is added only when
                ' IDPCPrincipal differs from the previous row. For example, rows with IDs 5, 5, 7
                ' give two parents, and the second row for 5 adds nothing, not even a child.
                dt = ExpertisApp.ExecuteTask(Of Integer, DataTable) _
                    (AddressOf PedidoVentaCabecera.SeguimientoPedidoCompra, Me.CurrentRow("IDPedido"))
                If dt.Rows.Count > 0 Then
                    ' Same lazy load and sort as in BaseDatos, so whichever method runs first
                    ' fills the shared cache.
                    If mDataBases Is Nothing Then
                        mDataBases = ExpertisApp.ExecuteTask(Of Object, DataTable) _
                       (AddressOf Proveedor.ObtenerXDataBase, New Object)
                        mDataBases.DefaultView.Sort = "IDBaseDatos"
                    End If
                    tn = tvwCompraVenta.Nodes

                    IndicePC = "Pedido de compra Nº "
                    IndiceProveedor = " - Proveedor "

                    IndicePV = "Pedido de venta Nº "
                    IndiceEmptyPV = ", generado en la base de datos "
                    For Each Fila In dt.Rows
                        'Comprobamos si ya se ha añadido ese Pedido de compra
                        If Pedido <> Fila("IDPCPrincipal") Then
                            'Si no ha sido añadido procedemos
                            Pedido = Fila("IDPCPrincipal")
                            DatasetParent = tn.Add(IndicePC & Fila("NPCPrincipal") & IndiceProveedor & Fila("IDProveedor") & " - " & Fila("DescProveedor"))
                            DatasetParent.ImageIndex = 0
                            DatasetParent.SelectedImageIndex = 0

                            ' The parent's Tag keeps the purchase order ID.
                            DatasetParent.Tag = Fila("IDPCPrincipal")

                            ' Shown when the secondary database is not in the cached list.
                            Dim DescBaseDatos As String = "#sin descripción#"

                            ' A child node is added only when a secondary sales order number
                            ' exists.
                            If Length(Fila("NPVSecundaria")) > 0 Then

                                If Not mDataBases Is Nothing AndAlso mDataBases.Rows.Count > 0 Then
                                    ind = mDataBases.DefaultView.Find(Fila("IDBDSecundaria"))
                                    If ind >= 0 Then
                                        DescBaseDatos = Quoted(mDataBases.DefaultView(ind)("DescBaseDatos"))
                                    End If
                                End If

                                DatasetChild = DatasetParent.Nodes.Add(IndicePV & Fila("NPVSecundaria") & IndiceEmptyPV & DescBaseDatos)
                                DatasetChild.ImageIndex = 1
                                DatasetChild.SelectedImageIndex = 1
                            End If
                        End If
                    Next
                End If

                mSeguimiento = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The rule context is cleared before every call. Line calls then get the header row plus
    ''' customer, fiscal year, date, currency and exchange rates, and header calls get only what the
    ''' shipping address case adds.
    ''' </summary>
    Protected Overridable Sub MntoPedidoVenta_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' ***********************************************************************
        ' Recargo la informacin del servidor para que las reglas se apliquen
        ' sincronizadas.
        ' **********************************************************************
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case gridLineaPedido.EntityName
                e.Data.Context = New BusinessData(CurrentRow)
                If Not (MDatArt Is Nothing) Then
                    If Length(MDatArt.IDArticulo) Then
                        ' An article held in MDatArt overrides IDArticulo in both the current and
                        ' the new data.
                        e.Data.CurrentData("IDArticulo") = MDatArt.IDArticulo
                        e.Data.NewData("IDArticulo") = MDatArt.IDArticulo
                    End If
                End If
                e.Data.Context("IDCliente") = Me.CurrentData.Rows(0)("IDCliente")
                e.Data.Context("IDEjercicio") = Me.mstrEjercicio
                e.Data.Context("Fecha") = Me.CurrentData.Rows(0)("FechaPedido")
                e.Data.Context("IDMoneda") = Me.CurrentData.Rows(0)("IDMoneda")
                e.Data.Context("CambioA") = Me.CurrentData.Rows(0)("CambioA")
                e.Data.Context("CambioB") = Me.CurrentData.Rows(0)("CambioB")
                e.Data.Context("ValidarBloqueoArticulo") = True
                ' MIDArticuloRef is cleared in MntoPedidoVenta_BusinessCalled after each line
                ' call, so it reaches only one call.
                If MIDArticuloRef <> String.Empty Then e.Data.Context("IDArticuloRef") = MIDArticuloRef

                mblnCambioPrecioManual = False
                mblnCambioDescuentos = False
                ' Nz makes a null price compare as 0. The previous values and the two flags are
                ' read back in MntoPedidoVenta_BusinessCalled.
                mPrecioAnterior = Nz(e.Data.CurrentData("Precio"), 0)
                mDto1Anterior = e.Data.CurrentData("Dto1")
                mDto2Anterior = e.Data.CurrentData("Dto2")
                mDto3Anterior = e.Data.CurrentData("Dto3")
                ' Precio in NewData means the user typed the price. In that case the discount flag
                ' stays False even if discounts also changed.
                If e.Data.NewData.Contains("Precio") Then
                    mblnCambioPrecioManual = True
                ElseIf e.Data.NewData.Contains("Dto1") OrElse _
                    e.Data.NewData.Contains("Dto2") OrElse _
                    e.Data.NewData.Contains("Dto3") Then

                    mblnCambioDescuentos = True
                End If
            Case Me.EntityName
                ' When the shipping address changes, all order lines go to the business layer, and
                ' MntoPedidoVenta_BusinessCalled puts the returned lines back into the grid.
                If e.Data.NewData.ContainsKey("IDDireccionEnvio") Then
                    'Toda esta modificación de mantenimiento de pedido es para enviar todas las líneas de pedido
                    'para recalcular todos los descuentos de pie si 
                    e.Data.Context("Lineas") = gridLineaPedido.DataSource
                End If
        End Select

    End Sub

    Protected Overridable Sub MntoPedidoVenta_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles Me.BusinessCalled
        ' Calls with no data are ignored.
        If e.Data Is Nothing Then Return
        Select Case e.EntityName
            Case Me.EntityName
                ' Risk is checked only when the customer in the result differs from the current
                ' row's customer. The warning picture is shown when the returned RiesgoCliente
                ' exceeds the limit, and that same object is then passed to CompruebaRiesgo.
                If CurrentRow.Item("IDCliente") & String.Empty <> advIDCliente.Value & String.Empty Then
                    Dim Riesgo As Business.Negocio.RiesgoCliente

                    If Length(advIDCliente.Value) > 0 Then
                        Riesgo = e.Data("RiesgoCliente")
                        If Not e.Data("RiesgoCliente") Is Nothing AndAlso Riesgo.SuperaRiesgo Then
                            pctPeligro.Visible = True
                        End If
                        If Length(advIDCliente.Value) > 0 Then
                            Dim objRiesgoCliente As New CommonClasses.RiesgoCliente
                            objRiesgoCliente.CompruebaRiesgo(advIDCliente.Value, Riesgo)
                        End If
                    End If
                End If
                ' Replaces the grid's lines with the ones the header rules recalculated.
                If e.Data.ContainsKey("Lineas") Then gridLineaPedido.DataSource = e.Data("Lineas")
            Case gridLineaPedido.EntityName
                If e.Data.ContainsKey("Configurable") Then
                    ' Configurable in the result sets mblnAbrirEvaluador.
                    mblnAbrirEvaluador = e.Data("Configurable")
                End If

                ' *****************************************************************************
                ' Obliga hacerle el Apply Rule  de Precio. Para evitar que otras reglas 
                ' le pasen un precio
                ' *****************************************************************************
                If gridLineaPedido.Row <> -1 AndAlso _
                    (Not mblnCambioPrecioManual AndAlso mPrecioAnterior <> e.Data("Precio") OrElse _
                    Not mblnCambioDescuentos AndAlso (mDto1Anterior <> e.Data("Dto1") OrElse _
                                                    mDto2Anterior <> e.Data("Dto2") OrElse _
                                                    mDto3Anterior <> e.Data("Dto3"))) Then

                    ' AndAlso binds tighter than OrElse, so the question comes up when a row is
                    ' selected and either the price changed without a manual price edit or a
                    ' discount changed without a manual discount edit. For example, a quantity
                    ' change that moves the price from 10 to 12 asks here, and Yes restores the
                    ' discounts and re-applies the Precio rule with 10 so the fields that depend
                    ' on it are recalculated.
                    If ExpertisApp.GenerateMessage("Ha cambiado el precio y/o descuentos. ¿Desea mantener el precio/descuentos anterior/es?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        e.Data("Dto1") = mDto1Anterior
                        e.Data("Dto2") = mDto2Anterior
                        e.Data("Dto3") = mDto3Anterior
                        e.Data = (New PedidoVentaLinea).ApplyBusinessRule("Precio", mPrecioAnterior, e.Data, New BusinessData(CurrentRow))
                    End If
                End If

                ' Cleared after every line call so a reference article applies to one call only.
                MIDArticuloRef = String.Empty
        End Select

    End Sub

    Protected Overridable Sub txtDtoPedido_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtDtoPedido.Validating
        ' *************************************************************************
        'Se obliga a introducir un descuento menor o igual a 100%
        ' ************************************************************************
        If txtDtoPedido.Value > 100 Then
            Engine.UI.ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

End Class
