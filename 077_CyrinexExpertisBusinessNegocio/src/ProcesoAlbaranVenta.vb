Option Compare Text

' Sales delivery notes made from sales orders: the order lines to deliver (CrearAlbaranVentaInfo) are
' grouped into the headers they can share (AlbCabVentaPedido), the note's lines are made from the
' order lines, then the note is valued, totalled, saved, and its stock moved.

''' <summary>An order line to deliver: the line, the quantity (and in the second unit), the lots or serials picked.</summary>
<Serializable()> Public Class CrearAlbaranVentaInfo
    Public IDPedido As Integer
    Public IDLinea As Integer
    Public IDCliente As String
    ''' <summary>The quantity to deliver; 0 delivers what the line still has pending.</summary>
    Public Cantidad As Double
    Public CantidadUD As Double
    Public FechaEntregaModificado As Date
    ''' <summary>Lots to take the quantity from (columns Lote, Cantidad and, when known, Ubicacion).</summary>
    Public Lotes As DataTable
    Public Series As DataTable
End Class

''' <summary>The data of a run that delivers orders: the lines, the counter, date and type of the notes.</summary>
<Serializable()> Public Class DataPrcAlbaranar
    Public PedidosInfo() As CrearAlbaranVentaInfo
    Public IDContador As String
    Public FechaAlbaran As Date
    Public IDTipoAlbaran As String
    Public TipoExpedicion As enumTipoExpedicion

    Public Sub New(ByVal PedidosInfo() As CrearAlbaranVentaInfo, ByVal IDContador As String, ByVal FechaAlbaran As Date, ByVal IDTipoAlbaran As String, ByVal TipoExpedicion As enumTipoExpedicion)
        Me.PedidosInfo = PedidosInfo
        Me.IDContador = IDContador
        Me.FechaAlbaran = FechaAlbaran
        Me.IDTipoAlbaran = IDTipoAlbaran
        Me.TipoExpedicion = TipoExpedicion
    End Sub
End Class

''' <summary>The header values a sales delivery note shares with every order line it takes.</summary>
<Serializable()> Public Class AlbCabVenta
    Inherits Cabecera

    Public IDCliente As String
    Public IDMoneda As String
    Public IDFormaEnvio As String
    Public IDCondicionEnvio As String
    Public IdDireccion As Object
    Public IDModoTransporte As String
    Public IDBancoPropio As String
    Public EDI As Boolean
    Public Muelle As String
    Public PuntoDescarga As String
    Public IDClienteDistribuidor As String
    Public IDAlmacenDeposito As String
    Public IDDAA As Object
End Class

''' <summary>A header grouped from orders: how the customer groups (by customer or by order), the order when by order, and the lines it takes.</summary>
<Serializable()> Public Class AlbCabVentaPedido
    Inherits AlbCabVenta

    Public Agrupacion As enummcAgrupAlbaran
    Public IDOrigen As Object
    Public LineasPedido As New List(Of CrearAlbaranVentaInfo)
End Class

''' <summary>The result of a run that makes delivery notes: the notes made (CreateData) and the stock moved.</summary>
<Serializable()> Public Class AlbaranLogProcess
    Public CreateData As New LogProcess
    Public StockUpdateData() As StockUpdateData = New StockUpdateData() {}
End Class

Public Enum EstadoStock
    NoActualizado
    Actualizado
    Erroneo
    NoGestionadoStock
    ''' <summary>The accounting of permanent inventory calls an updated movement Actual.</summary>
    Actual = Actualizado
    ''' <summary>The maintenance lines' names: a line whose movement was made, and a failed one.</summary>
    ConMovimiento = Actualizado
    [Error] = Erroneo
    ''' <summary>The warehouse terminal's name for a failed movement.</summary>
    ERROR_ = Erroneo
    ''' <summary>The project material lines' names: a movement made, and an article that keeps no stock.</summary>
    Ok = Actualizado
    Info = NoGestionadoStock
    ''' <summary>The production reports' names: a movement made (which keeps its link), and an article that keeps no stock.</summary>
    Lote = Actualizado
    Materia = NoGestionadoStock
    ''' <summary>The till's transfers: a movement still to make, one refused for a negative location; the receipts' name for one made.</summary>
    PdteActualizarStock = NoActualizado
    ''' <summary>The purchase note stock update's (111) name for a line still to update.</summary>
    SinActualizar = NoActualizado
    ''' <summary>The sales note stock update's (001) name for a line still to update.</summary>
    Definitivo = NoActualizado
    UbicacionNegativa = 4
    Correcto = Actualizado
    ''' <summary>The winery's tank adjustment's names (005): a movement made.</summary>
    Confirmado = Actualizado
    PosibleConfirmado = Actualizado
    ''' <summary>The maintenance material lines' names (041): stock moved out (sold) and returned, as enumavlEstadoStock.</summary>
    Vendido = Cyrinex.Expertis.Business.BusinessEnum.enumavlEstadoStock.Vendido
    Devuelto = Cyrinex.Expertis.Business.BusinessEnum.enumavlEstadoStock.Devuelto
End Enum

''' <summary>A stock movement asked of a warehouse by a document line, and how it ended.</summary>
<Serializable()> Public Class StockUpdateData
    Public IDArticulo As String
    Public IDAlmacen As String
    Public Cantidad As Double
    Public IDLineaOrigen As Integer
    Public Estado As EstadoStock
    Public Detalle As String
    ''' <summary>The stock history line (tbHistoricoMovimiento) the movement wrote, which its posting follows.</summary>
    Public IDLineaMovimiento As Integer
    ''' <summary>The movement number its lines share, the quantity moved and, for an article with a second unit, the quantity in it.</summary>
    Public NumeroMovimiento As Integer
    Public CantidadMovimiento As Double
    Public CantidadMovimiento2 As Nullable(Of Double)
End Class

''' <summary>The delivery note parameters a run reads again and again, read once (a service of the run).</summary>
Public Class ParametroAlbaranVenta
    Private mParametro As New Parametro
    Private mValores As New Dictionary(Of String, Object)

    Private Function Valor(ByVal nombre As String) As Object
        If Not mValores.ContainsKey(nombre) Then
            Select Case nombre
                Case "TAD" : mValores(nombre) = mParametro.TipoAlbaranDeDeposito()
                Case "TAP" : mValores(nombre) = mParametro.TipoAlbaranPorDefecto()
                Case "AAV" : mValores(nombre) = mParametro.ActAutomaticaAlbVenta()
            End Select
        End If
        Return mValores(nombre)
    End Function

    Public ReadOnly Property TipoAlbaranDeDeposito() As String
        Get
            Return Valor("TAD")
        End Get
    End Property

    Public ReadOnly Property TipoAlbaranPorDefecto() As String
        Get
            Return Valor("TAP")
        End Get
    End Property

    ''' <summary>Whether saving a delivery note moves its stock at once.</summary>
    Public ReadOnly Property ActualizacionAutomaticaStock() As Boolean
        Get
            Return Valor("AAV")
        End Get
    End Property
End Class

Public Class ProcesoAlbaranVentaPedidos

    ''' <summary>The header fields that must match for two order lines to share a delivery note.</summary>
    Private Shared ReadOnly CamposAgrupacion() As String = {"IDCliente", "IDMoneda", "IDFormaEnvio", "IDCondicionEnvio", "IDDireccion", _
        "IDModoTransporte", "IDBancoPropio", "EDI", "Muelle", "PuntoDescarga", "IDClienteDistribuidor", "IDAlmacenDeposito", "IDDaa"}

    ''' <summary>
    ''' Groups the order lines into delivery note headers: lines whose orders match in every field of
    ''' CamposAgrupacion share one; when the order groups by order (AgrupAlbaran), only lines of the same
    ''' order do. The headers come in the order their first line came.
    ''' </summary>
    <Task()> Public Shared Function AgruparPedidos(ByVal data As DataPrcAlbaranar, ByVal services As ServiceProvider) As AlbCabVentaPedido()
        Dim grupos As New List(Of AlbCabVentaPedido)
        Dim claves As New Dictionary(Of String, AlbCabVentaPedido)
        If data.PedidosInfo Is Nothing Then Return grupos.ToArray()
        For Each info As CrearAlbaranVentaInfo In data.PedidosInfo
            Dim dtPed As DataTable = New PedidoVentaCabecera().SelOnPrimaryKey(info.IDPedido)
            If dtPed.Rows.Count = 0 Then ApplicationService.GenerateError("No existe el pedido |.", info.IDPedido)
            Dim ped As DataRow = dtPed.Rows(0)
            Dim agrup As enummcAgrupAlbaran = Nz(ped("AgrupAlbaran"), enummcAgrupAlbaran.mcCliente)
            Dim clave As New System.Text.StringBuilder
            For Each campo As String In CamposAgrupacion
                clave.Append(ped(campo) & String.Empty).Append("|")
            Next
            If agrup = enummcAgrupAlbaran.mcPedido Then clave.Append("P").Append(info.IDPedido)
            Dim grupo As AlbCabVentaPedido = Nothing
            If Not claves.TryGetValue(clave.ToString(), grupo) Then
                grupo = New AlbCabVentaPedido
                grupo.IDCliente = ped("IDCliente") & String.Empty
                grupo.IDMoneda = ped("IDMoneda") & String.Empty
                grupo.IDFormaEnvio = ped("IDFormaEnvio") & String.Empty
                grupo.IDCondicionEnvio = ped("IDCondicionEnvio") & String.Empty
                grupo.IdDireccion = ped("IDDireccion")
                grupo.IDModoTransporte = ped("IDModoTransporte") & String.Empty
                grupo.IDBancoPropio = ped("IDBancoPropio") & String.Empty
                grupo.EDI = Nz(ped("EDI"), False)
                grupo.Muelle = ped("Muelle") & String.Empty
                grupo.PuntoDescarga = ped("PuntoDescarga") & String.Empty
                grupo.IDClienteDistribuidor = ped("IDClienteDistribuidor") & String.Empty
                grupo.IDAlmacenDeposito = ped("IDAlmacenDeposito") & String.Empty
                grupo.IDDAA = ped("IDDaa")
                grupo.Agrupacion = agrup
                If agrup = enummcAgrupAlbaran.mcPedido Then grupo.IDOrigen = info.IDPedido
                claves.Add(clave.ToString(), grupo)
                grupos.Add(grupo)
            End If
            grupo.LineasPedido.Add(info)
        Next
        Return grupos.ToArray()
    End Function

    ''' <summary>
    ''' Adds to the note one line per order line of its header (doc.Cabecera): article, warehouse,
    ''' unit, price and discounts of the order line, the quantity asked or else what is pending of the
    ''' line; the order line takes the quantity as served and its state follows (partly served, served).
    ''' The order lines changed go with the document, to be saved with it.
    ''' </summary>
    <Task()> Public Shared Sub CrearLineasDesdePedido(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        Dim cab As AlbCabVentaPedido = doc.Cabecera
        Dim entPedLin As String = GetType(PedidoVentaLinea).Name
        If Not doc.Contains(entPedLin) Then doc.Add(entPedLin, New PedidoVentaLinea().AddNew())
        Dim dtPedLin As DataTable = doc(entPedLin)
        dtPedLin.TableName = entPedLin
        For Each info As CrearAlbaranVentaInfo In cab.LineasPedido
            Dim pl As DataRow = Nothing
            For Each r As DataRow In dtPedLin.Rows
                If r("IDLineaPedido") = info.IDLinea Then pl = r
            Next
            If pl Is Nothing Then
                Dim dt As DataTable = New PedidoVentaLinea().SelOnPrimaryKey(info.IDLinea)
                If dt.Rows.Count = 0 Then ApplicationService.GenerateError("No existe la línea de pedido |.", info.IDLinea)
                dtPedLin.ImportRow(dt.Rows(0))
                pl = dtPedLin.Rows(dtPedLin.Rows.Count - 1)
            End If
            Dim cantidad As Double = info.Cantidad
            If cantidad = 0 Then cantidad = Nz(pl("QPedida"), 0) - Nz(pl("QServida"), 0)
            If cantidad <= 0 Then ApplicationService.GenerateError("La línea | del pedido | no tiene cantidad pendiente de servir.", info.IDLinea, info.IDPedido)

            Dim dr As DataRow = doc.dtLineas.NewRow
            dr("IDLineaAlbaran") = AdminData.GetAutoNumeric()
            dr("IDAlbaran") = doc.HeaderRow("IDAlbaran")
            dr("IDPedido") = pl("IDPedido")
            dr("IDLineaPedido") = pl("IDLineaPedido")
            For Each campo As String In New String() {"IDArticulo", "DescArticulo", "IDAlmacen", "IDUdMedida", "IDTipoIva", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion"}
                dr(campo) = pl(campo)
            Next
            dr("QServida") = cantidad
            dr("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.avlNormal
            dr("EstadoFactura") = enumavlEstadoFactura.avlNoFacturado
            dr("EstadoStock") = enumavlEstadoStock.avlNoActualizado
            doc.dtLineas.Rows.Add(dr)

            pl("QServida") = Nz(pl("QServida"), 0) + cantidad
            If pl("QServida") >= Nz(pl("QPedida"), 0) Then
                pl("Estado") = enumpvlEstado.pvlServido
            Else
                pl("Estado") = enumpvlEstado.pvlParcServido
            End If
        Next
        If cab.Agrupacion = enummcAgrupAlbaran.mcPedido AndAlso doc.HeaderRow.IsNull("IDPedido") Then doc.HeaderRow("IDPedido") = cab.IDOrigen
    End Sub

    ''' <summary>
    ''' Gives each new line the analytic split of its order line: same cost centres and percentages,
    ''' amounts taken from the note line's amount by the percentage (and in A and B).
    ''' </summary>
    <Task()> Public Shared Sub CopiarAnalitica(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        For Each linea As DataRow In LineasNuevasDePedido(doc)
            Dim dt As DataTable = New PedidoVentaAnalitica().Filter(New NumberFilterItem("IDLineaPedido", linea("IDLineaPedido")))
            For Each dr As DataRow In dt.Rows
                Dim drA As DataRow = doc.dtAnalitica.NewRow
                CopiarColumnasComunes(dr, drA)
                drA("IDLineaAlbaran") = linea("IDLineaAlbaran")
                drA("Importe") = xRound(Nz(linea("Importe"), 0) * Nz(dr("Porcentaje"), 0) / 100, services.GetService(Of MonedaCache)().GetMoneda(doc.IDMoneda).NDecimalesImporte)
                ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, _
                    New ValoresAyB(New DataRowPropertyAccessor(drA), doc.IDMoneda, doc.CambioA, doc.CambioB), services)
                doc.dtAnalitica.Rows.Add(drA)
            Next
        Next
    End Sub

    ''' <summary>Gives each new line the representatives (and their commission) of its order line.</summary>
    <Task()> Public Shared Sub CopiarRepresentantes(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        For Each linea As DataRow In LineasNuevasDePedido(doc)
            Dim dt As DataTable = New PedidoVentaRepresentante().Filter(New NumberFilterItem("IDLineaPedido", linea("IDLineaPedido")))
            For Each dr As DataRow In dt.Rows
                Dim drR As DataRow = doc.dtVentaRepresentante.NewRow
                CopiarColumnasComunes(dr, drR)
                drR("IDLineaAlbaran") = linea("IDLineaAlbaran")
                doc.dtVentaRepresentante.Rows.Add(drR)
            Next
        Next
    End Sub

    ''' <summary>The lines added to the note in this run that come from an order line.</summary>
    Friend Shared Function LineasNuevasDePedido(ByVal doc As DocumentCabLin) As List(Of DataRow)
        Dim lst As New List(Of DataRow)
        For Each dr As DataRow In doc.dtLineas.Rows
            If dr.RowState = DataRowState.Added AndAlso Not dr.IsNull("IDLineaPedido") Then lst.Add(dr)
        Next
        Return lst
    End Function

    Friend Shared Sub CopiarColumnasComunes(ByVal origen As DataRow, ByVal destino As DataRow)
        For Each dc As DataColumn In origen.Table.Columns
            If destino.Table.Columns.Contains(dc.ColumnName) Then destino(dc.ColumnName) = origen(dc)
        Next
    End Sub

End Class

Public Class ProcesoAlbaranVenta

    ''' <summary>
    ''' A kit is sold as one line and delivered as its parts: each new line of a kit article becomes
    ''' of type kit and gets one component line per part of its structure (tbArticuloEstructura), the
    ''' quantity times the part's quantity, priced nil (the kit line carries the price).
    ''' </summary>
    <Task()> Public Shared Sub GestionArticulosKit(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        DesglosarComponentes(doc, services, True)
    End Sub

    ''' <summary>
    ''' A phantom article is not kept in stock: each new line of one becomes of type phantom (it keeps
    ''' the price) and gets its parts as component lines, which are what the stock moves.
    ''' </summary>
    <Task()> Public Shared Sub GestionArticulosFantasma(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        DesglosarComponentes(doc, services, False)
    End Sub

    Private Shared Sub DesglosarComponentes(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider, ByVal kit As Boolean)
        Dim articulos As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim padres As New List(Of DataRow)
        For Each dr As DataRow In doc.dtLineas.Rows
            If dr.RowState = DataRowState.Added AndAlso Nz(dr("TipoLineaAlbaran"), 0) = enumavlTipoLineaAlbaran.avlNormal Then
                Dim art As ArticuloInfo = articulos.GetEntity(dr("IDArticulo"))
                If (kit AndAlso art.Kit) OrElse (Not kit AndAlso art.Fantasma) Then padres.Add(dr)
            End If
        Next
        For Each padre As DataRow In padres
            padre("TipoLineaAlbaran") = IIf(kit, enumavlTipoLineaAlbaran.avlKit, enumavlTipoLineaAlbaran.avlFantasma)
            Dim dtEst As DataTable = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", padre("IDArticulo")))
            For Each comp As DataRow In dtEst.Select("IDComponente <> ''")
                Dim art As ArticuloInfo = articulos.GetEntity(comp("IDComponente"))
                Dim dr As DataRow = doc.dtLineas.NewRow
                dr("IDLineaAlbaran") = AdminData.GetAutoNumeric()
                dr("IDAlbaran") = padre("IDAlbaran")
                dr("IDLineaPadre") = padre("IDLineaAlbaran")
                dr("IDArticulo") = art.IDArticulo
                dr("DescArticulo") = art.DescArticulo
                dr("IDAlmacen") = padre("IDAlmacen")
                dr("IDUdMedida") = art.IDUDInterna
                dr("IDTipoIva") = padre("IDTipoIva")
                dr("QServida") = Nz(padre("QServida"), 0) * Nz(comp("Cantidad"), 0)
                dr("Precio") = 0
                dr("UdValoracion") = 1
                dr("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.avlComponente
                dr("EstadoFactura") = enumavlEstadoFactura.avlNoFacturado
                dr("EstadoStock") = enumavlEstadoStock.avlNoActualizado
                doc.dtLineas.Rows.Add(dr)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Puts on each new line the lots picked for its order line (CrearAlbaranVentaInfo.Lotes). The
    ''' lots must add up to the line's quantity.
    ''' </summary>
    <Task()> Public Shared Sub AsignarAlbaranVentaLotes(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        Dim cab As AlbCabVentaPedido = TryCast(doc.Cabecera, AlbCabVentaPedido)
        If cab Is Nothing Then Exit Sub
        For Each linea As DataRow In ProcesoAlbaranVentaPedidos.LineasNuevasDePedido(doc)
            For Each info As CrearAlbaranVentaInfo In cab.LineasPedido
                If info.IDLinea <> linea("IDLineaPedido") OrElse info.Lotes Is Nothing OrElse info.Lotes.Rows.Count = 0 Then Continue For
                Dim total As Double = 0
                For Each l As DataRow In info.Lotes.Rows
                    Dim drL As DataRow = doc.dtLote.NewRow
                    drL("IDLineaLote") = AdminData.GetAutoNumeric()
                    drL("IDLineaAlbaran") = linea("IDLineaAlbaran")
                    drL("Lote") = l("Lote")
                    If l.Table.Columns.Contains("Ubicacion") Then drL("Ubicacion") = l("Ubicacion")
                    drL("Cantidad") = Nz(l("Cantidad"), 0)
                    total += Nz(l("Cantidad"), 0)
                    doc.dtLote.Rows.Add(drL)
                Next
                If Math.Abs(total - Nz(linea("QServida"), 0)) > 0.000001 Then
                    ApplicationService.GenerateError("La cantidad de los lotes (|) no coincide con la cantidad servida (|) del artículo |.", total, linea("QServida"), Quoted(linea("IDArticulo")))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The header's amounts: ImpLineas the sum of the lines, ImpDto the header's commercial discount
    ''' on it, BaseImponible what is left, ImpIva the VAT of each VAT type (tbMaestroTipoIva.Factor %)
    ''' on its lines' share of the base.
    ''' </summary>
    <Task()> Public Shared Sub CalcularBasesImponibles(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        Dim dec As Integer = services.GetService(Of MonedaCache)().GetMoneda(doc.IDMoneda).NDecimalesImporte
        Dim dto As Double = Nz(cab("DtoComercial"), 0)
        Dim bases As New Dictionary(Of String, Double)
        Dim impLineas As Double
        For Each dr As DataRow In doc.LineasVigentes()
            Dim imp As Double = Nz(dr("Importe"), 0)
            impLineas += imp
            Dim tipo As String = dr("IDTipoIva") & String.Empty
            If bases.ContainsKey(tipo) Then bases(tipo) += imp Else bases(tipo) = imp
        Next
        Dim impIva As Double
        For Each tipo As String In bases.Keys
            If Length(tipo) = 0 Then Continue For
            Dim dtIva As DataTable = New TipoIva().SelOnPrimaryKey(tipo)
            If dtIva.Rows.Count = 0 Then ApplicationService.GenerateError("El tipo de IVA | no existe.", Quoted(tipo))
            impIva += bases(tipo) * (1 - dto / 100) * Nz(dtIva.Rows(0)("Factor"), 0) / 100
        Next
        cab("ImpLineas") = xRound(impLineas, dec)
        cab("ImpDto") = xRound(impLineas * dto / 100, dec)
        cab("BaseImponible") = cab("ImpLineas") - cab("ImpDto")
        cab("ImpIva") = xRound(impIva, dec)
    End Sub

    ''' <summary>The note's net and gross weights: the sum of each line's quantity times its article's weights (kit and phantom lines count through their components).</summary>
    <Task()> Public Shared Sub TotalPesos(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        Dim articulos As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim neto, bruto As Double
        For Each dr As DataRow In doc.LineasVigentes()
            Dim tipo As Integer = Nz(dr("TipoLineaAlbaran"), 0)
            If tipo = enumavlTipoLineaAlbaran.avlKit OrElse tipo = enumavlTipoLineaAlbaran.avlFantasma Then Continue For
            Dim art As ArticuloInfo = articulos.GetEntity(dr("IDArticulo"))
            neto += Nz(dr("QServida"), 0) * art.PesoNeto
            bruto += Nz(dr("QServida"), 0) * art.PesoBruto
        Next
        doc.HeaderRow("PesoNeto") = neto
        doc.HeaderRow("PesoBruto") = bruto
    End Sub

    ''' <summary>The note's state from its lines' invoicing: none invoiced, all invoiced, or partly.</summary>
    <Task()> Public Shared Sub ActualizarEstadoAlbaran(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        Dim facturadas, total As Integer
        For Each dr As DataRow In doc.LineasVigentes()
            total += 1
            If Nz(dr("EstadoFactura"), 0) = enumavlEstadoFactura.avlFacturado Then facturadas += 1
        Next
        Dim parcial As Boolean = False
        For Each dr As DataRow In doc.LineasVigentes()
            If Nz(dr("EstadoFactura"), 0) = enumavlEstadoFactura.avlParcFacturado Then parcial = True
        Next
        If total > 0 AndAlso facturadas = total Then
            doc.HeaderRow("Estado") = enumavcEstadoFactura.avcFacturado
        ElseIf facturadas > 0 OrElse parcial Then
            doc.HeaderRow("Estado") = enumavcEstadoFactura.avcParcFacturado
        Else
            doc.HeaderRow("Estado") = enumavcEstadoFactura.avcNoFacturado
        End If
    End Sub

    ''' <summary>Saves the note (header, lines, splits, representatives, lots) and the order lines it served.</summary>
    <Task()> Public Shared Sub GrabarDocumento(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        doc.SetData()
    End Sub

    ''' <summary>Records the note among the documents the run made (its log's CreateData).</summary>
    <Task()> Public Shared Sub AñadirAResultado(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        Dim log As AlbaranLogProcess = services.GetService(Of AlbaranLogProcess)()
        log.CreateData.AddCreatedElement(doc.HeaderRow("IDAlbaran"), doc.HeaderRow("NAlbaran") & String.Empty)
    End Sub

    ''' <summary>
    ''' When the parameter says so (ACTAUTALBV), the note's new lines take their quantity out of the
    ''' stock of their warehouse (tbArticuloAlmacen.StockFisico): lines of articles without stock
    ''' management, and kit or phantom lines, are marked without stock; a line whose article is not in
    ''' its warehouse is left not updated, with its error in the run's log.
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionAutomaticaStock(ByVal doc As DocumentoAlbaranVenta, ByVal services As ServiceProvider)
        If Not services.GetService(Of ParametroAlbaranVenta)().ActualizacionAutomaticaStock Then Exit Sub
        Dim articulos As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim log As AlbaranLogProcess = services.GetService(Of AlbaranLogProcess)()
        Dim resultados As New List(Of StockUpdateData)(log.StockUpdateData)
        Dim lineas As DataTable = doc.dtLineas
        Dim pendientes As New List(Of DataRow)
        For Each dr As DataRow In lineas.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Nz(dr("EstadoStock"), 0) = enumavlEstadoStock.avlNoActualizado Then pendientes.Add(dr)
        Next
        For Each dr As DataRow In pendientes
            Dim art As ArticuloInfo = articulos.GetEntity(dr("IDArticulo"))
            Dim tipo As Integer = Nz(dr("TipoLineaAlbaran"), 0)
            Dim r As New StockUpdateData
            r.IDArticulo = dr("IDArticulo") & String.Empty
            r.IDAlmacen = dr("IDAlmacen") & String.Empty
            r.Cantidad = Nz(dr("QServida"), 0)
            r.IDLineaOrigen = dr("IDLineaAlbaran")
            If Not art.GestionStock OrElse tipo = enumavlTipoLineaAlbaran.avlKit OrElse tipo = enumavlTipoLineaAlbaran.avlFantasma Then
                dr("EstadoStock") = enumavlEstadoStock.avlSinGestion
                r.Estado = EstadoStock.NoGestionadoStock
            Else
                Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(r.IDArticulo, r.IDAlmacen)
                If dtAA.Rows.Count = 0 Then
                    r.Estado = EstadoStock.Erroneo
                    r.Detalle = String.Format("El artículo {0} no está en el almacén {1}.", r.IDArticulo, r.IDAlmacen)
                    log.CreateData.AddError(r.IDArticulo, r.Detalle)
                Else
                    dtAA.Rows(0)("StockFisico") = Nz(dtAA.Rows(0)("StockFisico"), 0) - r.Cantidad
                    BusinessHelper.UpdateTable(GetType(ArticuloAlmacen).Name, dtAA)
                    dr("EstadoStock") = enumavlEstadoStock.avlActualizado
                    r.Estado = EstadoStock.Actualizado
                End If
            End If
            resultados.Add(r)
        Next
        log.StockUpdateData = resultados.ToArray()
        BusinessHelper.UpdateTable(lineas.TableName, lineas)
    End Sub

End Class

Partial Public Class ProcesoComunes

    ''' <summary>
    ''' Each line's amount: quantity times price per valuation unit, less its three discounts in
    ''' cascade, rounded to the currency's amount decimals; and in A and B at the note's rates.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteLineasAlbaran(ByVal doc As DocumentCabLin, ByVal services As ServiceProvider)
        Dim moneda As MonedaInfo = services.GetService(Of MonedaCache)().GetMoneda(doc.IDMoneda)
        For Each dr As DataRow In doc.LineasVigentes()
            Dim udVal As Double = Nz(dr("UdValoracion"), 1)
            If udVal = 0 Then udVal = 1
            Dim importe As Double = Nz(dr("QServida"), 0) * Nz(dr("Precio"), 0) / udVal
            importe = importe * (1 - Nz(dr("Dto1"), 0) / 100) * (1 - Nz(dr("Dto2"), 0) / 100) * (1 - Nz(dr("Dto3"), 0) / 100)
            dr("Importe") = xRound(importe, moneda.NDecimalesImporte)
            ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, _
                New ValoresAyB(New DataRowPropertyAccessor(dr), doc.IDMoneda, doc.CambioA, doc.CambioB), services)
        Next
    End Sub

    ''' <summary>The document's total: its taxable base plus its VAT; and in A and B at its rates.</summary>
    <Task()> Public Shared Sub TotalDocumento(ByVal doc As DocumentCabLin, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        cab("ImpTotal") = Nz(cab("BaseImponible"), 0) + Nz(cab("ImpIva"), 0)
        ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, _
            New ValoresAyB(New DataRowPropertyAccessor(cab), doc.IDMoneda, doc.CambioA, doc.CambioB), services)
    End Sub

    ''' <summary>The run's delivery note log (its AlbaranLogProcess service), as its result.</summary>
    <Task()> Public Shared Function ResultadoAlbaran(ByVal data As Object, ByVal services As ServiceProvider) As AlbaranLogProcess
        Return services.GetService(Of AlbaranLogProcess)()
    End Function

End Class
