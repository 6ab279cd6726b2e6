Option Compare Text

''' <summary>
''' A commercial quote turned into a sales order: for each quote given, its detail lines marked to
''' launch as a sale (LanzarVenta) and not launched yet make one order of the quote's customer, with
''' the quote's currency and terms, the customer's order reference and delivery date given, numbered
''' from the counter given (else the orders' default one); each order line keeps its quote line
''' (IDLineaOfertaDetalle), whose sale is then completed. A quote without customer or without lines to
''' launch is logged as an error. The log lists the orders made.
''' </summary>
Public Class PrcCrearPedidoVentaOfertaComercial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcCrearPedidoOfertaComercial, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoOfertaComercial, ByVal services As ServiceProvider) As LogProcess
        Dim log As LogProcess = services.GetService(Of LogProcess)()
        For Each oferta As DataOfertaComercial In data.OfertasDistintas()
            Dim cab As DataRow = OfertaPedido.Cabecera(oferta.IDOfertaComercial)
            If Length(cab("IDCliente")) = 0 Then
                log.AddError(cab("NumOferta") & String.Empty, "La oferta no tiene un cliente asignado.")
                Continue For
            End If
            Dim lineas As List(Of DataRow) = OfertaPedido.LineasALanzar(oferta.IDOfertaComercial, "LanzarVenta", "EstadoVenta", data)
            If lineas.Count = 0 Then
                log.AddError(cab("NumOferta") & String.Empty, "La oferta no tiene líneas que lanzar a venta.")
                Continue For
            End If

            Dim IDPedido As Integer = AdminData.GetAutoNumeric
            Dim dtPed As DataTable = New PedidoVentaCabecera().AddNew()
            Dim ped As DataRow = dtPed.NewRow
            ped("IDPedido") = IDPedido
            ped("IDContador") = OfertaPedido.Contador(data.IDContador, GetType(PedidoVentaCabecera).Name, services)
            ped("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(ped("IDContador")), services)
            ped("FechaPedido") = Date.Today
            ped("IDCliente") = cab("IDCliente")
            ped("Estado") = CInt(enumpvcEstado.pvcPedido)
            OfertaPedido.CopiarCondiciones(cab, ped)
            If Length(oferta.PedidoCliente) > 0 Then ped("PedidoCliente") = oferta.PedidoCliente
            dtPed.Rows.Add(ped)
            BusinessHelper.UpdateTable(GetType(PedidoVentaCabecera).Name, dtPed)

            Dim dtLin As DataTable = New PedidoVentaLinea().AddNew()
            For Each det As DataRow In lineas
                Dim lin As DataRow = dtLin.NewRow
                lin("IDLineaPedido") = AdminData.GetAutoNumeric
                lin("IDPedido") = IDPedido
                lin("IDArticulo") = det("IDArticulo")
                lin("DescArticulo") = det("DescDetalle")
                lin("IDUdMedida") = det("IDUdVenta")
                lin("IDTipoIva") = If(Length(det("IDTipoIva")) > 0, det("IDTipoIva"), cab("IDTipoIva"))
                lin("QPedida") = Nz(det("QEstimadaConsumo"), 0)
                lin("QServida") = 0
                lin("Precio") = Nz(det("Precio"), 0)
                lin("UdValoracion") = If(Nz(det("UdValoracion"), 0) > 0, det("UdValoracion"), 1)
                lin("Dto1") = Nz(det("Dto1"), 0)
                lin("Dto2") = Nz(det("Dto2"), 0)
                lin("Dto3") = Nz(det("Dto3"), 0)
                Dim importe As Double = lin("QPedida") * lin("Precio") / lin("UdValoracion") * (1 - lin("Dto1") / 100) * (1 - lin("Dto2") / 100) * (1 - lin("Dto3") / 100)
                lin("Importe") = importe
                lin("ImporteA") = importe * Nz(ped("CambioA"), 1)
                lin("ImporteB") = importe * Nz(ped("CambioB"), 1)
                lin("Estado") = CInt(enumpvlEstado.pvlPedido)
                If oferta.FechaEntrega IsNot Nothing AndAlso Length(oferta.FechaEntrega) > 0 Then
                    lin("FechaEntrega") = oferta.FechaEntrega
                ElseIf Length(det("FechaEntrega")) > 0 Then
                    lin("FechaEntrega") = det("FechaEntrega")
                End If
                lin("IDLineaOfertaDetalle") = det("IDLineaOfertaDetalle")
                dtLin.Rows.Add(lin)
                det("EstadoVenta") = CInt(enumocdEstadoCompraVenta.Completado)
            Next
            BusinessHelper.UpdateTable(GetType(PedidoVentaLinea).Name, dtLin)
            BusinessHelper.UpdateTable("OfertaComercialDetalle", lineas(0).Table)
            log.AddCreatedElement(IDPedido, ped("NPedido") & String.Empty)
        Next
        Return log
    End Function

End Class

''' <summary>What launching a quote as a sales or purchase order shares: its header, its lines to launch, the order's counter and terms.</summary>
Friend NotInheritable Class OfertaPedido

    Public Shared Function Cabecera(ByVal IDOfertaComercial As Integer) As DataRow
        Dim dt As DataTable = New DataEngine().Filter("tbOfertaComercialCabecera", New NumberFilterItem("IDOfertaComercial", IDOfertaComercial))
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La oferta | no existe.", Quoted(IDOfertaComercial))
        Return dt.Rows(0)
    End Function

    ''' <summary>The quote's detail lines marked in the column given (LanzarVenta, LanzarCompra) whose state (EstadoVenta, EstadoCompra) is not completed (only the lines given when launched by lines).</summary>
    Public Shared Function LineasALanzar(ByVal IDOfertaComercial As Integer, ByVal marca As String, ByVal estado As String, ByVal data As DataPrcCrearPedidoOfertaComercial) As List(Of DataRow)
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject("OfertaComercialDetalle")
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOfertaComercial", IDOfertaComercial))
        f.Add(New BooleanFilterItem(marca, True))
        Dim lineas As New List(Of DataRow)
        For Each dr As DataRow In bo.Filter(f, "IDLineaOfertaDetalle").Rows
            If Nz(dr(estado), 0) <> enumocdEstadoCompraVenta.Completado AndAlso data.Incluye(CInt(dr("IDLineaOfertaDetalle"))) Then lineas.Add(dr)
        Next
        Return lineas
    End Function

    ''' <summary>The counter given, else the entity's default one.</summary>
    Public Shared Function Contador(ByVal IDContador As String, ByVal entidad As String, ByVal services As ServiceProvider) As String
        If Length(IDContador) > 0 Then Return IDContador
        IDContador = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Cyrinex.Expertis.Business.General.Contador.GetDefaultCounterValue, entidad, services).CounterID
        If Length(IDContador) = 0 Then ApplicationService.GenerateError("No hay contador predeterminado para |.", entidad)
        Return IDContador
    End Function

    ''' <summary>The quote's currency, rates and payment and shipping terms, where the order has the column.</summary>
    Public Shared Sub CopiarCondiciones(ByVal oferta As DataRow, ByVal pedido As DataRow)
        For Each c As String In New String() {"IDMoneda", "CambioA", "CambioB", "IDFormaPago", "IDCondicionPago", "IDFormaEnvio", "IDCondicionEnvio", "IDModoTransporte", "IDCentroGestion"}
            If pedido.Table.Columns.Contains(c) AndAlso oferta.Table.Columns.Contains(c) AndAlso Length(oferta(c)) > 0 Then pedido(c) = oferta(c)
        Next
        If Length(pedido("CambioA")) = 0 Then pedido("CambioA") = 1
        If Length(pedido("CambioB")) = 0 Then pedido("CambioB") = 1
    End Sub

End Class
