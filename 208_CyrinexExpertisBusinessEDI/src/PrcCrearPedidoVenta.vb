Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Makes a sales order from an EDI order (PedCabEDI): a new order (numbered by its counter, dated
''' the EDI order's date, for its customer and shipping address, marked EDI), or the order the EDI
''' order refers to (IDPedido); one line for each EDI line to process that names an article (its
''' quantity, price, delivery date and warehouse, the article's description and VAT type); saved,
''' and logged as a sales order created (LogProcessEDI).
''' </summary>
Public Class PrcCrearPedidoVenta
    Inherits Engine.BE.BusinessProcesses.Process

    Public Overrides Sub RegisterTasks()
        AddTask(Of PedCabEDI, DocumentoPedidoVentaEDI)(AddressOf CrearDocumentoPedidoVenta)
        AddTask(Of DocumentoPedidoVentaEDI)(AddressOf CrearLineas)
        AddTask(Of DocumentoPedidoVentaEDI)(AddressOf Business.General.Comunes.UpdateDocument)
        AddTask(Of DocumentoPedidoVentaEDI)(AddressOf ResultadoLog)
    End Sub

    <Task()> Public Shared Function CrearDocumentoPedidoVenta(ByVal data As PedCabEDI, ByVal services As ServiceProvider) As DocumentoPedidoVentaEDI
        Dim doc As DocumentoPedidoVentaEDI
        If data.IDPedido = 0 Then
            doc = New DocumentoPedidoVentaEDI(data, services)
            ' The lines take the order's key, so a new order has it before they are made.
            If Length(doc.HeaderRow("IDPedido")) = 0 Then doc.HeaderRow("IDPedido") = AdminData.GetAutoNumeric
        Else
            doc = New DocumentoPedidoVentaEDI(data.IDPedido)
            doc.Cabecera = data
        End If
        Return doc
    End Function

    ''' <summary>
    ''' The EDI lines of the order still to process (Procesar) with an article become order lines;
    ''' a line with no article of Expertis is left out (its error stays on the EDI order).
    ''' </summary>
    <Task()> Public Shared Sub CrearLineas(ByVal doc As DocumentoPedidoVentaEDI, ByVal services As ServiceProvider)
        Dim Cab As PedCabEDI = doc.Cabecera
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPedidoEDI", Cab.IDPedidoEDI))
        f.Add(New BooleanFilterItem("Procesar", True))
        Dim dtDatos As DataTable = New EDIPedidoVentaLinea().Filter(f, "IDLineaPedido")
        Dim dtLineas As DataTable = doc.dtLineas
        For Each dr As DataRow In dtDatos.Rows
            If Length(dr("IDArticulo")) = 0 Then Continue For
            Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(dr("IDArticulo"))
            If dtArticulo.Rows.Count = 0 Then Continue For
            Dim lin As DataRow = dtLineas.NewRow
            lin("IDLineaPedido") = AdminData.GetAutoNumeric
            lin("IDPedido") = doc.HeaderRow("IDPedido")
            lin("IDArticulo") = dr("IDArticulo")
            lin("DescArticulo") = IIf(Length(dr("DescArticulo")) > 0, dr("DescArticulo"), dtArticulo.Rows(0)("DescArticulo"))
            If dtArticulo.Columns.Contains("IDTipoIva") Then lin("IDTipoIva") = dtArticulo.Rows(0)("IDTipoIva")
            If Length(dr("IDAlmacen")) > 0 Then lin("IDAlmacen") = dr("IDAlmacen")
            If Length(dr("IDUDMedida")) > 0 Then lin("IDUdMedida") = dr("IDUDMedida")
            lin("QPedida") = Nz(dr("QProgramada"), 0)
            lin("Precio") = Nz(dr("Precio"), 0)
            lin("UdValoracion") = 1
            lin("FechaEntrega") = IIf(Length(dr("FechaEntrega")) > 0, dr("FechaEntrega"), doc.HeaderRow("FechaPedido"))
            If dtLineas.Columns.Contains("PedidoCliente") Then lin("PedidoCliente") = Cab.PedidoCliente
            dtLineas.Rows.Add(lin)
        Next
    End Sub

    <Task()> Public Shared Sub ResultadoLog(ByVal doc As DocumentoPedidoVentaEDI, ByVal services As ServiceProvider)
        Dim log As LogProcessEDI = services.GetService(Of LogProcessEDI)()
        If log Is Nothing Then
            log = New LogProcessEDI()
            services.RegisterService(log)
        End If
        Dim Item As New LogProcessEDIItem
        Item.ID = CStr(doc.HeaderRow("IDPedido"))
        Item.Contador = doc.HeaderRow("NPedido") & String.Empty
        Item.TipoDocumento = enumTipoDocumentoCreado.PedidoVenta
        log.LogProcessItems.Add(Item)
    End Sub
End Class
