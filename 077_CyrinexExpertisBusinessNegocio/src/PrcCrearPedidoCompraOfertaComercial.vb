Option Compare Text

''' <summary>
''' A commercial quote's purchases launched as purchase orders: its detail lines marked to launch as a
''' purchase (LanzarCompra) and not launched yet make one order for each of their suppliers, at the
''' lines' supplier cost, numbered from the counter given (else the orders' default one); each order
''' line keeps its quote line, whose purchase is then completed. A line without supplier, or a quote
''' without lines to launch, is logged as an error. The log lists the orders made.
''' </summary>
Public Class PrcCrearPedidoCompraOfertaComercial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcCrearPedidoOfertaComercial, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoOfertaComercial, ByVal services As ServiceProvider) As LogProcess
        Dim log As LogProcess = services.GetService(Of LogProcess)()
        For Each oferta As DataOfertaComercial In data.OfertasDistintas()
            Dim cab As DataRow = OfertaPedido.Cabecera(oferta.IDOfertaComercial)
            Dim lineas As List(Of DataRow) = OfertaPedido.LineasALanzar(oferta.IDOfertaComercial, "LanzarCompra", "EstadoCompra", data)
            If lineas.Count = 0 Then
                log.AddError(cab("NumOferta") & String.Empty, "La oferta no tiene líneas que lanzar a compra.")
                Continue For
            End If
            Dim porProveedor As New Dictionary(Of String, List(Of DataRow))(StringComparer.OrdinalIgnoreCase)
            For Each det As DataRow In lineas
                Dim prov As String = det("IDProveedor") & String.Empty
                If prov.Length = 0 Then
                    log.AddError(cab("NumOferta") & String.Empty, "La línea " & (det("DescDetalle") & String.Empty) & " no tiene proveedor.")
                    Continue For
                End If
                If Not porProveedor.ContainsKey(prov) Then porProveedor(prov) = New List(Of DataRow)
                porProveedor(prov).Add(det)
            Next
            For Each prov As String In porProveedor.Keys
                Dim IDPedido As Integer = AdminData.GetAutoNumeric
                Dim dtPed As DataTable = New PedidoCompraCabecera().AddNew()
                Dim ped As DataRow = dtPed.NewRow
                ped("IDPedido") = IDPedido
                ped("IDContador") = OfertaPedido.Contador(data.IDContador, GetType(PedidoCompraCabecera).Name, services)
                ped("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(ped("IDContador")), services)
                ped("FechaPedido") = Date.Today
                ped("IDProveedor") = prov
                ped("Estado") = CInt(enumpclEstado.pclpedido)
                Dim moneda As String = porProveedor(prov)(0)("IDMonedaProveedor") & String.Empty
                ped("IDMoneda") = If(moneda.Length > 0, moneda, cab("IDMoneda"))
                ped("CambioA") = 1
                ped("CambioB") = 1
                dtPed.Rows.Add(ped)
                BusinessHelper.UpdateTable(GetType(PedidoCompraCabecera).Name, dtPed)

                Dim dtLin As DataTable = New PedidoCompraLinea().AddNew()
                For Each det As DataRow In porProveedor(prov)
                    Dim lin As DataRow = dtLin.NewRow
                    lin("IDLineaPedido") = AdminData.GetAutoNumeric
                    lin("IDPedido") = IDPedido
                    lin("IDArticulo") = det("IDArticulo")
                    lin("DescArticulo") = det("DescDetalle")
                    lin("QPedida") = Nz(det("QEstimadaConsumo"), 0)
                    lin("Precio") = Nz(det("CosteProveedor"), Nz(det("CosteUnitario"), 0))
                    lin("UdValoracion") = 1
                    lin("Dto1") = Nz(det("DtoComp1"), 0)
                    lin("Dto2") = Nz(det("DtoComp2"), 0)
                    lin("Dto3") = Nz(det("DtoComp3"), 0)
                    Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(lin("QPedida"), lin("Precio"), 1, lin("Dto1"), lin("Dto2"), lin("Dto3"))
                    lin("Importe") = importe
                    lin("ImporteA") = importe
                    lin("ImporteB") = importe
                    lin("Estado") = CInt(enumpclEstado.pclpedido)
                    If dtLin.Columns.Contains("IDLineaOfertaDetalle") Then lin("IDLineaOfertaDetalle") = det("IDLineaOfertaDetalle")
                    dtLin.Rows.Add(lin)
                    det("EstadoCompra") = CInt(enumocdEstadoCompraVenta.Completado)
                Next
                BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtLin)
                log.AddCreatedElement(IDPedido, ped("NPedido") & String.Empty)
            Next
            BusinessHelper.UpdateTable("OfertaComercialDetalle", lineas(0).Table)
        Next
        Return log
    End Function

End Class
