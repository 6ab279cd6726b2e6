' The steps of the postings of treasury documents: each one writes its lines from its posting
' template (Tipo: Pago, Cobro, Compensacion, Efectos, Talon, Remesa, CobroAutomatico), the
' account of the document's party coming from the simulation row (column Cuenta) and the
' bank's from the header. The amounts of the documents are in currency A (column ImporteA).

#Region " Pagos "

Partial Public Class PrcContabilizacionPago
    ''' <summary>The headers of the payments of the run (SimulacionContablePago), see ApunteTesoreria.Preparar.</summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionPago, ByVal services As ServiceProvider) As AsientoCab()
        Return ApunteTesoreria.Preparar("SimulacionContablePago", data, data.IDPagos, enumDiarioTipoApunte.Pago, data.AgruparBanco, data.IDBancoPropio, _
                                        data.Comision, data.ImporteBanco, data.GenerarDiferenciaCambio, data.ConciliacionAutomatica, data.FechaValor, services)
    End Function
End Class

Partial Public Class PrcCrearAsientoPago
    ''' <summary>The supplier's line of each payment, with its amount.</summary>
    <Task()> Public Shared Sub CuentaProveedor(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(Doc, "Pago", "CuentaProveedor", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImporteA"), services)
        Next
    End Sub

    ''' <summary>The bank's line: the total of the payments (the bank amount when an exchange difference is posted).</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ApunteTesoreria.LineaBanco(Doc, "Pago", services)
    End Sub

    ''' <summary>The bank's commission: its line and, on the other side, the bank's.</summary>
    <Task()> Public Shared Sub CuentaComision(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionTesoreria.Comision(Doc, "Pago", services)
    End Sub

    ''' <summary>A payment that cost more in currency A than its dues: the loss on exchange.</summary>
    <Task()> Public Shared Sub CuentaNegativa(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim diferencia As Double = ApunteTesoreria.DiferenciaCambio(Doc.AsientoCabecera)
        If diferencia > 0 Then ContabilizacionTesoreria.LineaCabecera(Doc, "Pago", "CuentaNegativa", String.Empty, diferencia, services)
    End Sub

    ''' <summary>A payment that cost less in currency A than its dues: the gain on exchange.</summary>
    <Task()> Public Shared Sub CuentaPositiva(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim diferencia As Double = ApunteTesoreria.DiferenciaCambio(Doc.AsientoCabecera)
        If diferencia < 0 Then ContabilizacionTesoreria.LineaCabecera(Doc, "Pago", "CuentaPositiva", String.Empty, -diferencia, services)
    End Sub
End Class

#End Region

#Region " Cobros "

Partial Public Class PrcContabilizacionCobro
    ''' <summary>The headers of the collections of the run (SimulacionContableCobro), see ApunteTesoreria.Preparar.</summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCobro, ByVal services As ServiceProvider) As AsientoCab()
        Return ApunteTesoreria.Preparar("SimulacionContableCobro", data, data.IDCobros, enumDiarioTipoApunte.Cobro, data.AgruparBanco, data.IDBancoPropio, _
                                        data.Comision, data.ImporteBanco, data.GenerarDiferenciaCambio, data.ConciliacionAutomatica, data.FechaValor, services)
    End Function
End Class

Partial Public Class PrcCrearAsientoCobro
    ''' <summary>The customer's line of each collection whose bill was not received (RecibidoEfecto 0).</summary>
    <Task()> Public Shared Sub CuentaCliente(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            If ApunteTesoreria.Importe(item, "RecibidoEfecto") = 0 Then
                ApunteTesoreria.Crear(Doc, "Cobro", "CuentaCliente", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImporteA"), services)
            End If
        Next
    End Sub

    ''' <summary>The bills' line of each collection whose bill was received: the bill, not the customer, is settled.</summary>
    <Task()> Public Shared Sub CuentaClienteEfectos(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            If ApunteTesoreria.Importe(item, "RecibidoEfecto") <> 0 Then
                ApunteTesoreria.Crear(Doc, "Cobro", "CuentaClienteEfectos", item, ApunteTesoreria.Texto(item, "CuentaEfectos"), ApunteTesoreria.Importe(item, "ImporteA"), services)
            End If
        Next
    End Sub

    ''' <summary>The bank's line: the total collected (the bank amount when an exchange difference is posted).</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ApunteTesoreria.LineaBanco(Doc, "Cobro", services)
    End Sub

    ''' <summary>
    ''' The VAT of a collection under the cash criterion (ImpIvaARepercutirA): it leaves the
    ''' pending account (column CuentaIvaPendiente) for the output VAT account of the template.
    ''' </summary>
    <Task()> Public Shared Sub CuentaARepercutir(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            Dim iva As Double = ApunteTesoreria.Importe(item, "ImpIvaARepercutirA")
            If iva = 0 Then Continue For
            If ApunteTesoreria.Crear(Doc, "Cobro", "CuentaARepercutir", item, String.Empty, iva, services) Is Nothing Then Continue For
            ApunteTesoreria.Crear(Doc, "Cobro", "CuentaARepercutir", item, ApunteTesoreria.Texto(item, "CuentaIvaPendiente"), iva, services, True)
        Next
    End Sub

    ''' <summary>A collection that brought less in currency A than its dues: the loss on exchange.</summary>
    <Task()> Public Shared Sub CuentaNegativa(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim diferencia As Double = ApunteTesoreria.DiferenciaCambio(Doc.AsientoCabecera)
        If diferencia < 0 Then ContabilizacionTesoreria.LineaCabecera(Doc, "Cobro", "CuentaNegativa", String.Empty, -diferencia, services)
    End Sub

    ''' <summary>A collection that brought more in currency A than its dues: the gain on exchange.</summary>
    <Task()> Public Shared Sub CuentaPositiva(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim diferencia As Double = ApunteTesoreria.DiferenciaCambio(Doc.AsientoCabecera)
        If diferencia > 0 Then ContabilizacionTesoreria.LineaCabecera(Doc, "Cobro", "CuentaPositiva", String.Empty, diferencia, services)
    End Sub

    ''' <summary>The bank's commission: its line and, on the other side, the bank's.</summary>
    <Task()> Public Shared Sub CuentaComision(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionTesoreria.Comision(Doc, "Cobro", services)
    End Sub
End Class

Partial Public Class PrcContabilizacionCobroEfectoRdo
    ''' <summary>The headers of the collections whose bills were received (SimulacionContableCobro), see ApunteTesoreria.Preparar.</summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCobro, ByVal services As ServiceProvider) As AsientoCab()
        Return ApunteTesoreria.Preparar("SimulacionContableCobro", data, data.IDCobros, enumDiarioTipoApunte.tarpCobro, data.AgruparBanco, data.IDBancoPropio, _
                                        0, 0, False, data.ConciliacionAutomatica, data.FechaValor, services)
    End Function
End Class

Partial Public Class PrcCrearAsientoCobroEfectoRdo
    ''' <summary>The bill received: its line in the bills account (column CuentaEfectos, else the template's).</summary>
    <Task()> Public Shared Sub CuentaClienteEfectos(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(Doc, "CobroEfectoRecibido", "CuentaClienteEfectos", item, ApunteTesoreria.Texto(item, "CuentaEfectos"), ApunteTesoreria.Importe(item, "ImporteA"), services)
        Next
    End Sub

    ''' <summary>The customer settled by the bill: his line in his account.</summary>
    <Task()> Public Shared Sub CuentaCliente(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(Doc, "CobroEfectoRecibido", "CuentaCliente", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImporteA"), services)
        Next
    End Sub
End Class

#End Region

#Region " Compensación de cobros y pagos "

Partial Public Class PrcCrearAsientoCompensacion
    ''' <summary>The supplier's line of each payment compensated.</summary>
    <Task()> Public Shared Sub CuentaProveedor(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In CType(Doc.AsientoCabecera, AsientoCabCompensacion).ItemsPagos
            ApunteTesoreria.Crear(Doc, "Compensacion", "CuentaProveedor", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImpVencimientoA"), services)
        Next
    End Sub

    ''' <summary>The customer's line of each collection compensated.</summary>
    <Task()> Public Shared Sub CuentaCliente(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In CType(Doc.AsientoCabecera, AsientoCabCompensacion).ItemsCobros
            ApunteTesoreria.Crear(Doc, "Compensacion", "CuentaCliente", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImpVencimientoA"), services)
        Next
    End Sub

    ''' <summary>Collections above the payments compensated: the difference, on the side of the payments.</summary>
    <Task()> Public Shared Sub CuentaNegativa(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim cab As AsientoCabCompensacion = CType(Doc.AsientoCabecera, AsientoCabCompensacion)
        Dim diferencia As Double = cab.importeTotalCobros - cab.importeTotalPagos
        If diferencia > 0 Then ContabilizacionTesoreria.LineaCompensacion(Doc, "CuentaNegativa", diferencia, services)
    End Sub

    ''' <summary>Payments above the collections compensated: the difference, on the side of the collections.</summary>
    <Task()> Public Shared Sub CuentaPositiva(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim cab As AsientoCabCompensacion = CType(Doc.AsientoCabecera, AsientoCabCompensacion)
        Dim diferencia As Double = cab.importeTotalPagos - cab.importeTotalCobros
        If diferencia > 0 Then ContabilizacionTesoreria.LineaCompensacion(Doc, "CuentaPositiva", diferencia, services)
    End Sub
End Class

#End Region

#Region " Efectos, talones y movimientos bancarios "

Partial Public Class PrcContabilizacionEfectos
    ''' <summary>The headers of the bills of the run (SimulacionContableEfectos), see ApunteTesoreria.Preparar.</summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionEfectos, ByVal services As ServiceProvider) As AsientoCab()
        Return ApunteTesoreria.Preparar("SimulacionContableEfectos", data, Nothing, enumDiarioTipoApunte.PagoEfecto, data.AgruparBanco, String.Empty, _
                                        0, 0, False, False, Nothing, services)
    End Function
End Class

Partial Public Class PrcCrearAsientoEfectos
    ''' <summary>The bank's line: the total of the bills paid.</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ApunteTesoreria.LineaBanco(Doc, "Efectos", services)
    End Sub
End Class

Partial Public Class PrcCrearAsientoTalon
    ''' <summary>The supplier's line of each payment by cheque.</summary>
    <Task()> Public Shared Sub CuentaProveedor(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(Doc, "Talon", "CuentaProveedor", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImporteA"), services)
        Next
    End Sub

    ''' <summary>The line of the cheques account of the bank: the total of the payments.</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ApunteTesoreria.LineaBanco(Doc, "Talon", services)
    End Sub
End Class

Partial Public Class PrcCrearAsientoMovimiento
    ''' <summary>The bank's line of a statement movement: its amount on the side of its balance code.</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim cab As AsientoCabDatosBancoMovimiento = CType(Doc.AsientoCabecera, AsientoCabDatosBancoMovimiento)
        If cab.Items.Length = 0 Then Exit Sub
        ContabilizacionTesoreria.LineaDirecta(Doc, cab.Items(0), cab.IDCContableBanco, cab.ImporteBanco, cab.DH, cab.DescApunte, services)
    End Sub

    ''' <summary>The counterpart of a statement movement: the account and description of its concept, on the other side.</summary>
    <Task()> Public Shared Sub CuentaConcepto(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim cab As AsientoCabDatosBancoMovimiento = CType(Doc.AsientoCabecera, AsientoCabDatosBancoMovimiento)
        If cab.Items.Length = 0 Then Exit Sub
        Dim lado As String = IIf(cab.DH = "D", "H", "D")
        Dim desc As String = IIf(Length(cab.DescApunteContrapartida) > 0, cab.DescApunteContrapartida, cab.DescApunte)
        ContabilizacionTesoreria.LineaDirecta(Doc, cab.Items(0), cab.CCContrapartida, cab.ImporteBanco, lado, desc, services)
    End Sub
End Class

#End Region

#Region " Remesas "

Partial Public Class PrcContabilizacionRemesaAlCobro
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionRemesa, ByVal services As ServiceProvider) As AsientoCab()
        Return ContabilizacionTesoreria.PrepararRemesa(data, enumDiarioTipoApunte.Remesa, services)
    End Function
End Class

Partial Public Class PrcContabilizacionRemesaAlDescuento
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionRemesa, ByVal services As ServiceProvider) As AsientoCab()
        Return ContabilizacionTesoreria.PrepararRemesa(data, enumDiarioTipoApunte.diEfectosDescontados, services)
    End Function
End Class

Partial Public Class PrcContabilizacionRemesaAnticipo
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionRemesa, ByVal services As ServiceProvider) As AsientoCab()
        Return ContabilizacionTesoreria.PrepararRemesa(data, enumDiarioTipoApunte.CobroAnticipado, services)
    End Function
End Class

Partial Public Class PrcCrearAsientoRemesaAlCobro
    ''' <summary>The collection management bills account (the template's) takes the collection.</summary>
    <Task()> Public Shared Sub ApunteDebeEfectosGestionCobros(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ApunteTesoreria.Crear(item.AsientoCabecera.Doc, "RemesaAlCobro", "ApunteDebeEfectosGestionCobros", item, ApunteTesoreria.Texto(item, "CuentaEfectosGestionCobros"), ApunteTesoreria.Importe(item, "ImporteA"), services)
    End Sub

    ''' <summary>The customer's line of the collection.</summary>
    <Task()> Public Shared Sub ApunteHaberCliente(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ApunteTesoreria.Crear(item.AsientoCabecera.Doc, "RemesaAlCobro", "ApunteHaberCliente", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImporteA"), services)
    End Sub

    ''' <summary>The financial income of the collection (ImpIngresoFinancieroA), when it has one.</summary>
    <Task()> Public Shared Sub ApunteHaberIngresoFinanciero(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ApunteTesoreria.Crear(item.AsientoCabecera.Doc, "RemesaAlCobro", "ApunteHaberIngresoFinanciero", item, String.Empty, ApunteTesoreria.Importe(item, "ImpIngresoFinancieroA"), services)
    End Sub

    ''' <summary>The bank's line of the remittance: its collections and their financial income.</summary>
    <Task()> Public Shared Sub ApunteDebeBanco(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ContabilizacionTesoreria.BancoRemesa(item, "RemesaAlCobro", services)
    End Sub
End Class

Partial Public Class PrcCrearAsientoRemesaAlDescuento
    ''' <summary>The customer's line of the collection.</summary>
    <Task()> Public Shared Sub ApunteHaberCliente(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ApunteTesoreria.Crear(item.AsientoCabecera.Doc, "RemesaAlDescuento", "ApunteHaberCliente", item, ApunteTesoreria.Texto(item, "Cuenta"), ApunteTesoreria.Importe(item, "ImporteA"), services)
    End Sub

    ''' <summary>The discounted bills account of the customer takes the collection.</summary>
    <Task()> Public Shared Sub ApunteDebeClienteEfectos(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ApunteTesoreria.Crear(item.AsientoCabecera.Doc, "RemesaAlDescuento", "ApunteDebeClienteEfectos", item, ApunteTesoreria.Texto(item, "CuentaEfectos"), ApunteTesoreria.Importe(item, "ImporteA"), services)
    End Sub

    ''' <summary>The bank's debt for the discounted bills (its account of discounted bills) takes the collection.</summary>
    <Task()> Public Shared Sub ApunteHaberBancoEfectos(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim cab As AsientoCabRemesa = CType(item.AsientoCabecera, AsientoCabRemesa)
        ApunteTesoreria.Crear(cab.Doc, "RemesaAlDescuento", "ApunteHaberBancoEfectos", item, cab.IDCContableEfectosBanco, ApunteTesoreria.Importe(item, "ImporteA"), services)
    End Sub

    ''' <summary>The financial income of the collection (ImpIngresoFinancieroA), when it has one.</summary>
    <Task()> Public Shared Sub ApunteHaberIngresoFinanciero(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ApunteTesoreria.Crear(item.AsientoCabecera.Doc, "RemesaAlDescuento", "ApunteHaberIngresoFinanciero", item, String.Empty, ApunteTesoreria.Importe(item, "ImpIngresoFinancieroA"), services)
    End Sub

    ''' <summary>The bank's line of the remittance: its collections and their financial income.</summary>
    <Task()> Public Shared Sub ApunteDebeBanco(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        ContabilizacionTesoreria.BancoRemesa(item, "RemesaAlDescuento", services)
    End Sub
End Class

Partial Public Class PrcCrearAsientoRemesaAnticipo
    ''' <summary>The bank's line of the advance: the total of its collections.</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim cab As AsientoCab = item.AsientoCabecera
        ApunteTesoreria.Crear(cab.Doc, "RemesaAnticipo", "CuentaBanco", item, ApunteTesoreria.CuentaBanco(cab, item, services), ApunteTesoreria.Suma(cab, "ImporteA"), services)
    End Sub

    ''' <summary>The bank's advance account takes each collection advanced.</summary>
    <Task()> Public Shared Sub CuentaBancoAnticipo(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim cab As AsientoCabRemesa = CType(item.AsientoCabecera, AsientoCabRemesa)
        ApunteTesoreria.Crear(cab.Doc, "RemesaAnticipo", "CuentaBancoAnticipo", item, cab.IDCContableAnticipoBanco, ApunteTesoreria.Importe(item, "ImporteA"), services)
    End Sub
End Class

Partial Public Class PrcContabilizacionCobroAutoNegociado
    ''' <summary>The headers of the settlement of negotiated remittances (SimulacionContableCobroAutomatico), see ApunteTesoreria.Preparar.</summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCobroAutomatico, ByVal services As ServiceProvider) As AsientoCab()
        Dim IDs(data.IDsContabilizar.Length - 1) As Integer
        For i As Integer = 0 To data.IDsContabilizar.Length - 1
            IDs(i) = CInt(data.IDsContabilizar(i))
        Next
        Return ApunteTesoreria.Preparar("SimulacionContableCobroAutomatico", data, IDs, enumDiarioTipoApunte.CobroRemesaBanco, data.AgruparBanco, String.Empty, _
                                        0, 0, False, False, Nothing, services)
    End Function
End Class

Partial Public Class PrcCrearAsientoCobroAutoAnticipado
    ''' <summary>The bank's advance account takes each collection settled.</summary>
    <Task()> Public Shared Sub CuentaBancoAnticipo(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each item As ElementoContabilizar In Doc.AsientoCabecera.Items
            Dim cuenta As String = String.Empty
            If TypeOf Doc.AsientoCabecera Is AsientoCabDatosBanco Then cuenta = CType(Doc.AsientoCabecera, AsientoCabDatosBanco).IDCContableAnticipoBanco
            ApunteTesoreria.Crear(Doc, "CobroAutomatico", "CuentaBancoAnticipo", item, cuenta, ApunteTesoreria.Importe(item, "ImporteA"), services)
        Next
    End Sub

    ''' <summary>The bank's line: the total of the collections settled.</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ApunteTesoreria.LineaBanco(Doc, "CobroAutomatico", services)
    End Sub
End Class

#End Region

''' <summary>Lines shared by the treasury postings.</summary>
Friend Class ContabilizacionTesoreria

    ''' <summary>A line of the header as a whole, written from its first item.</summary>
    Friend Shared Sub LineaCabecera(ByVal Doc As DocumentoAsientoContable, ByVal Tipo As String, ByVal Metodo As String, ByVal Cuenta As String, ByVal Importe As Double, ByVal services As ServiceProvider)
        If Doc.AsientoCabecera.Items.Length = 0 Then Exit Sub
        ApunteTesoreria.Crear(Doc, Tipo, Metodo, Doc.AsientoCabecera.Items(0), Cuenta, Importe, services)
    End Sub

    ''' <summary>The bank's commission of a header: the commission's line and the bank's, on the other side.</summary>
    Friend Shared Sub Comision(ByVal Doc As DocumentoAsientoContable, ByVal Tipo As String, ByVal services As ServiceProvider)
        If Not TypeOf Doc.AsientoCabecera Is AsientoCabDatosBanco OrElse Doc.AsientoCabecera.Items.Length = 0 Then Exit Sub
        Dim cab As AsientoCabDatosBanco = CType(Doc.AsientoCabecera, AsientoCabDatosBanco)
        If cab.Comision = 0 Then Exit Sub
        Dim primero As ElementoContabilizar = cab.Items(0)
        If ApunteTesoreria.Crear(Doc, Tipo, "CuentaComision", primero, String.Empty, cab.Comision, services) Is Nothing Then Exit Sub
        ApunteTesoreria.Crear(Doc, Tipo, "CuentaComision", primero, ApunteTesoreria.CuentaBanco(cab, primero, services), cab.Comision, services, True)
    End Sub

    ''' <summary>The difference of a compensation, written from its first payment or collection.</summary>
    Friend Shared Sub LineaCompensacion(ByVal Doc As DocumentoAsientoContable, ByVal Metodo As String, ByVal Importe As Double, ByVal services As ServiceProvider)
        Dim cab As AsientoCabCompensacion = CType(Doc.AsientoCabecera, AsientoCabCompensacion)
        Dim item As ElementoContabilizar = Nothing
        If cab.ItemsCobros.Length > 0 Then item = cab.ItemsCobros(0) Else If cab.ItemsPagos.Length > 0 Then item = cab.ItemsPagos(0)
        If item Is Nothing Then Exit Sub
        ApunteTesoreria.Crear(Doc, "Compensacion", Metodo, item, String.Empty, Importe, services)
    End Sub

    ''' <summary>A line on the account, amount and side given, without template.</summary>
    Friend Shared Sub LineaDirecta(ByVal Doc As DocumentoAsientoContable, ByVal item As ElementoContabilizar, ByVal Cuenta As String, ByVal ImporteA As Double, ByVal DH As String, ByVal Descripcion As String, ByVal services As ServiceProvider)
        If ImporteA = 0 OrElse Length(Cuenta) = 0 Then Exit Sub
        Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
        item.IDCContable = Cuenta
        item.DescApunte = Descripcion
        Dim importe As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, New ValoresAyB(ImporteA, monedaA.ID, monedaA.CambioA, monedaA.CambioB), services)
        Dim apte As New Apunte(item)
        apte.ImporteApunteA = importe.ImporteA
        apte.ImporteApunteB = importe.ImporteB
        apte.DH = DH
        If Doc.AsientoCabecera.FechaValor <> Date.MinValue Then apte.FechaValor = Doc.AsientoCabecera.FechaValor
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apte), services)
    End Sub

    ''' <summary>The bank's line of a remittance: its collections and their financial income, on the bank's account.</summary>
    Friend Shared Sub BancoRemesa(ByVal item As ElementoContabilizar, ByVal Tipo As String, ByVal services As ServiceProvider)
        Dim cab As AsientoCab = item.AsientoCabecera
        Dim total As Double = ApunteTesoreria.Suma(cab, "ImporteA") + ApunteTesoreria.Suma(cab, "ImpIngresoFinancieroA")
        ApunteTesoreria.Crear(cab.Doc, Tipo, "ApunteDebeBanco", item, ApunteTesoreria.CuentaBanco(cab, item, services), total, services)
    End Sub

    ''' <summary>
    ''' The header of a remittance: its collections (SimulacionContableRemesa, by IDRemesa) in the
    ''' exercise given (the one of the entry date when none) and, with multiple accounting, again in
    ''' its tax exercise; the bank's accounts (bank, discounted bills, advances) go into the header.
    ''' </summary>
    Friend Shared Function PrepararRemesa(ByVal data As DataPrcContabilizacionRemesa, ByVal TipoApunte As enumDiarioTipoApunte, ByVal services As ServiceProvider) As AsientoCab()
        Dim dt As DataTable = New DataEngine().Filter("SimulacionContableRemesa", New NumberFilterItem("IDRemesa", data.IdRemesa), Nothing, "IDDocumento")
        Dim cabeceras As New List(Of AsientoCab)
        If dt.Rows.Count = 0 Then Return cabeceras.ToArray

        Dim IDEjercicio As String = data.IDEjercicio
        If Length(IDEjercicio) = 0 Then IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, data.FechaApunte, services)
        Dim ejercicios As New List(Of String)
        ejercicios.Add(IDEjercicio)
        If services.GetService(Of ParametroContabilidad)().ContabilidadMultiple Then
            Dim trib As String = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))().GetEntity(IDEjercicio).IDEjercicioTributario
            If Length(trib) > 0 Then ejercicios.Add(trib)
        End If

        Dim IDBanco As String = data.IDBancoPropio
        If Length(IDBanco) = 0 AndAlso dt.Columns.Contains("IDBancoPropio") Then IDBanco = dt.Rows(0)("IDBancoPropio") & String.Empty
        Dim banco As BancoPropioInfo = Nothing
        If Length(IDBanco) > 0 Then banco = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))().GetEntity(IDBanco)

        For Each ej As String In ejercicios
            Dim cab As New AsientoCabRemesa(ej, data.FechaApunte, TipoApunte)
            cab.DescApunte = data.DescApunte
            cab.IDDocumento = data.IdRemesa
            cab.NDocumento = data.NDocumento
            If data.FechaValor.HasValue Then cab.FechaValor = data.FechaValor.Value
            If Not banco Is Nothing Then
                cab.DescBanco = banco.DescBancoPropio
                cab.IDCContableBanco = banco.CContable
                cab.IDCContableEfectosBanco = banco.CEfectosDescontados
                cab.IDCContableAnticipoBanco = banco.IDCContableAnticipo
            End If
            For Each row As DataRow In dt.Rows
                Dim elem As New ElementoContabilizar
                elem.IDDocumento = CInt(row("IDDocumento"))
                elem.NDocumento = IIf(dt.Columns.Contains("NDocumento"), row("NDocumento") & String.Empty, data.NDocumento)
                elem.Row = row
                cab.Add(elem)
                cab.ImporteTotal += ApunteTesoreria.Importe(elem, "ImporteA")
            Next
            cabeceras.Add(cab)
        Next
        Return cabeceras.ToArray
    End Function

End Class
