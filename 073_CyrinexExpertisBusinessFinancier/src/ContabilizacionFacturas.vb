' The steps of the postings of invoices and delivery notes that write the party's, the sales or
' purchases' and the collected or paid lines, each from its posting template (Tipo FacturaVenta,
' FacturaCompra, AlbaranCompra, ACProvision). The invoice's simulation row gives the amounts in
' currency A and the party's account; the invoice lines (vNegEnlaceContableFVLineas,
' vNegEnlaceContableFCLineas) give the sales or purchase account and amount of each line.

#Region " Facturas de venta "

Partial Public Class PrcCrearAsientoFV

    ''' <summary>The customer's line of each invoice: its total, on the customer's account (column CCCliente) or the template's.</summary>
    <Task()> Public Shared Sub CuentaCliente(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "FacturaVenta", "CuentaCliente", elem, ApunteTesoreria.Texto(elem, "CCCliente"), ApunteTesoreria.Importe(elem, "ImpTotalA"), services)
        Next
    End Sub

    ''' <summary>
    ''' The sales lines of each invoice: one per line of the invoice, on its sales account (the
    ''' article's, else the template's), with the line's analytic distribution.
    ''' </summary>
    <Task()> Public Shared Sub CuentaVenta(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ContabilizacionFacturas.LineasDocumento(doc, elem, "vNegEnlaceContableFVLineas", "FacturaVenta", "CuentaVenta", services)
        Next
    End Sub

    ''' <summary>The guarantee retained by the customer (ImpRetencionGarantiaA), on the template's account.</summary>
    <Task()> Public Shared Sub CuentaRetencion(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "FacturaVenta", "CuentaRetencion", elem, String.Empty, ApunteTesoreria.Importe(elem, "ImpRetencionGarantiaA"), services)
        Next
    End Sub

    ''' <summary>
    ''' The dues of each invoice settled by payments on account (collections flagged
    ''' EntregaACuenta): each leaves the advances account (the template's) for the customer's.
    ''' </summary>
    <Task()> Public Shared Sub ApuntesCompensacionEntregasCuentaVencimiento(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionFacturas.EntregasVencimientos(doc, "tbCobro", "FacturaVenta", "CCCliente", services)
    End Sub

    ''' <summary>
    ''' The payments on account applied to the whole invoice (ImpEntregasCuentaA): they leave the
    ''' advances account (the template's) for the customer's.
    ''' </summary>
    <Task()> Public Shared Sub ApuntesCompensacionEntregasCuentaFactura(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionFacturas.EntregasFactura(doc, "FacturaVenta", "CCCliente", services)
    End Sub

    ''' <summary>The bank's line of an invoice collected when issued (ImpCobradoA): on its bank's account.</summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "FacturaVenta", "CuentaBanco", elem, ApunteTesoreria.CuentaBanco(doc.AsientoCabecera, elem, services), ApunteTesoreria.Importe(elem, "ImpCobradoA"), services)
        Next
    End Sub

    ''' <summary>The customer's line of an invoice collected when issued: the amount collected, on his account.</summary>
    <Task()> Public Shared Sub CuentaClienteCobro(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "FacturaVenta", "CuentaClienteCobro", elem, ApunteTesoreria.Texto(elem, "CCCliente"), ApunteTesoreria.Importe(elem, "ImpCobradoA"), services)
        Next
    End Sub

End Class

#End Region

#Region " Facturas de compra "

Partial Public Class PrcCrearAsientoFC

    ''' <summary>The supplier's line of each invoice: its total, on the supplier's account (column CCProveedor) or the template's.</summary>
    <Task()> Public Shared Sub CuentaProveedor(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "FacturaCompra", "CuentaProveedor", elem, ApunteTesoreria.Texto(elem, "CCProveedor"), ApunteTesoreria.Importe(elem, "ImpTotalA"), services)
        Next
    End Sub

    ''' <summary>
    ''' An invoice paid when received (ImpPagadoA): the bank's line, on its bank's account, and
    ''' the supplier's, on the other side.
    ''' </summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            Dim pagado As Double = ApunteTesoreria.Importe(elem, "ImpPagadoA")
            If ApunteTesoreria.Crear(doc, "FacturaCompra", "CuentaBanco", elem, ApunteTesoreria.CuentaBanco(doc.AsientoCabecera, elem, services), pagado, services) Is Nothing Then Continue For
            ApunteTesoreria.Crear(doc, "FacturaCompra", "CuentaBanco", elem, ApunteTesoreria.Texto(elem, "CCProveedor"), pagado, services, True)
        Next
    End Sub

    ''' <summary>
    ''' The purchase lines of each invoice: one per line of the invoice, on its purchase account
    ''' (the article's, else the template's), with the line's analytic distribution.
    ''' </summary>
    <Task()> Public Shared Sub CuentaCompra(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ContabilizacionFacturas.LineasDocumento(doc, elem, "vNegEnlaceContableFCLineas", "FacturaCompra", "CuentaCompra", services)
        Next
    End Sub

    ''' <summary>The guarantee retained from the supplier (ImpRetencionGarantiaA), on the template's account.</summary>
    <Task()> Public Shared Sub CuentaRetencion(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "FacturaCompra", "CuentaRetencion", elem, String.Empty, ApunteTesoreria.Importe(elem, "ImpRetencionGarantiaA"), services)
        Next
    End Sub

    ''' <summary>
    ''' The dues of each invoice settled by payments on account (payments flagged
    ''' EntregaACuenta): each leaves the advances account (the template's) for the supplier's.
    ''' </summary>
    <Task()> Public Shared Sub ApuntesCompensacionEntregasCuentaVencimiento(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionFacturas.EntregasVencimientos(doc, "tbPago", "FacturaCompra", "CCProveedor", services)
    End Sub

    ''' <summary>
    ''' The payments on account applied to the whole invoice (ImpEntregasCuentaA): they leave the
    ''' advances account (the template's) for the supplier's.
    ''' </summary>
    <Task()> Public Shared Sub ApuntesCompensacionEntregasCuentaFactura(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionFacturas.EntregasFactura(doc, "FacturaCompra", "CCProveedor", services)
    End Sub

End Class

#End Region

#Region " Albaranes de compra "

Partial Public Class PrcCrearAsientoAlbaranCompra

    ''' <summary>The goods received (lines not Especial): their cost (ImporteA) on the goods account (column CCMercancia) or the template's, with its distribution.</summary>
    <Task()> Public Shared Sub CuentaMercancia(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionFacturas.Mercancia(doc, False, "CuentaMercancia", services)
    End Sub

    ''' <summary>The goods returned or special (lines Especial), on their template's account.</summary>
    <Task()> Public Shared Sub CuentaMercanciaEspecial(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ContabilizacionFacturas.Mercancia(doc, True, "CuentaMercanciaEspecial", services)
    End Sub

    ''' <summary>The supplier's invoices pending reception: the cost and expenses of each line.</summary>
    <Task()> Public Shared Sub CuentaProveedor(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            Dim importe As Double = ApunteTesoreria.Importe(elem, "ImporteA") + ApunteTesoreria.Importe(elem, "ImpGastosA")
            ApunteTesoreria.Crear(doc, "AlbaranCompra", "CuentaProveedor", elem, ApunteTesoreria.Texto(elem, "CCProveedor"), importe, services)
        Next
    End Sub

    ''' <summary>The expenses of each line (ImpGastosA), on the template's account.</summary>
    <Task()> Public Shared Sub CuentaGasto(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            ApunteTesoreria.Crear(doc, "AlbaranCompra", "CuentaGasto", elem, String.Empty, ApunteTesoreria.Importe(elem, "ImpGastosA"), services)
        Next
    End Sub

End Class

''' <summary>
''' The provision of the delivery notes received and not invoiced at a date: the purchases on
''' their account and the pending invoices on the supplier's, one line each per delivery-note
''' line (the header's DatosOrigen); the reversal of the next period (Contraapunte) turns both
''' sides over.
''' </summary>
Public Class PrcCrearAsientoACProvision
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCompra)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProveedor)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    <Task()> Public Shared Sub CuentaCompra(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Lineas(doc, "CuentaCompra", "IDCContable", services)
    End Sub

    <Task()> Public Shared Sub CuentaProveedor(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Lineas(doc, "CuentaProveedor", "CCProveedor", services)
    End Sub

    Private Shared Sub Lineas(ByVal doc As DocumentoAsientoContable, ByVal Metodo As String, ByVal ColumnaCuenta As String, ByVal services As ServiceProvider)
        Dim cab As AsientoCabACProvision = CType(doc.AsientoCabecera, AsientoCabACProvision)
        If cab.DatosOrigen Is Nothing Then Exit Sub
        For Each row As DataRow In cab.DatosOrigen.Rows
            Dim elem As New ElementoContabilizar
            If cab.DatosOrigen.Columns.Contains("IDLineaAlbaran") Then elem.IDDocumento = Nz(row("IDLineaAlbaran"), 0)
            If cab.DatosOrigen.Columns.Contains("NAlbaran") Then elem.NDocumento = row("NAlbaran") & String.Empty
            elem.Row = row
            elem.AsientoCabecera = cab
            ApunteTesoreria.Crear(doc, "ACProvision", Metodo, elem, ApunteTesoreria.Texto(elem, ColumnaCuenta), ApunteTesoreria.Importe(elem, "ImporteA"), services, cab.Contraapunte)
        Next
    End Sub

End Class

#End Region

''' <summary>Lines shared by the postings of invoices and delivery notes.</summary>
Friend Class ContabilizacionFacturas

    ''' <summary>
    ''' One line per line of the document (the view's rows of its IDFactura), on the line's account
    ''' (column IDCContable) or the template's, with the line's amount (ImporteA), followed by its
    ''' analytic distribution (from the article or the account, as the parameters say).
    ''' </summary>
    Friend Shared Sub LineasDocumento(ByVal doc As DocumentoAsientoContable, ByVal elem As ElementoContabilizar, ByVal Vista As String, ByVal Tipo As String, ByVal Metodo As String, ByVal services As ServiceProvider)
        Dim dt As DataTable = New DataEngine().Filter(Vista, New NumberFilterItem("IDFactura", elem.IDDocumento))
        For Each linea As DataRow In dt.Rows
            Dim item As New ElementoContabilizar
            item.IDEjercicio = elem.IDEjercicio
            item.IDDocumento = elem.IDDocumento
            item.NDocumento = elem.NDocumento
            item.Row = linea
            item.AsientoCabecera = elem.AsientoCabecera
            Dim datos As ProcesoContabilizacion.DataCrearApunteEnDocumento = ApunteTesoreria.Crear(doc, Tipo, Metodo, item, ApunteTesoreria.Texto(item, "IDCContable"), ApunteTesoreria.Importe(item, "ImporteA"), services)
            If Not datos Is Nothing AndAlso datos.IDApunte > 0 Then
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnalitica, datos, services)
            End If
        Next
    End Sub

    ''' <summary>The dues of the invoice paid on account: the advances' line (the template's) and the party's, on the other side.</summary>
    Friend Shared Sub EntregasVencimientos(ByVal doc As DocumentoAsientoContable, ByVal Tabla As String, ByVal Tipo As String, ByVal ColumnaCuenta As String, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            f.Add(New BooleanFilterItem("EntregaACuenta", True))
            Dim dt As DataTable = New DataEngine().Filter(Tabla, f)
            For Each venc As DataRow In dt.Rows
                Dim importe As Double = CDbl(Nz(venc("ImpVencimientoA"), 0))
                If ApunteTesoreria.Crear(doc, Tipo, "ApuntesCompensacionEntregasCuentaVencimiento", elem, String.Empty, importe, services) Is Nothing Then Continue For
                ApunteTesoreria.Crear(doc, Tipo, "ApuntesCompensacionEntregasCuentaVencimiento", elem, ApunteTesoreria.Texto(elem, ColumnaCuenta), importe, services, True)
            Next
        Next
    End Sub

    ''' <summary>The payments on account applied to the invoice: the advances' line (the template's) and the party's, on the other side.</summary>
    Friend Shared Sub EntregasFactura(ByVal doc As DocumentoAsientoContable, ByVal Tipo As String, ByVal ColumnaCuenta As String, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            Dim importe As Double = ApunteTesoreria.Importe(elem, "ImpEntregasCuentaA")
            If ApunteTesoreria.Crear(doc, Tipo, "ApuntesCompensacionEntregasCuentaFactura", elem, String.Empty, importe, services) Is Nothing Then Continue For
            ApunteTesoreria.Crear(doc, Tipo, "ApuntesCompensacionEntregasCuentaFactura", elem, ApunteTesoreria.Texto(elem, ColumnaCuenta), importe, services, True)
        Next
    End Sub

    ''' <summary>The goods of the delivery-note lines (Especial or not): their cost on the goods account, with its distribution.</summary>
    Friend Shared Sub Mercancia(ByVal doc As DocumentoAsientoContable, ByVal Especial As Boolean, ByVal Metodo As String, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            Dim esEspecial As Boolean = Not elem.Row Is Nothing AndAlso elem.Row.Table.Columns.Contains("Especial") AndAlso CBool(Nz(elem.Row("Especial"), False))
            If esEspecial <> Especial Then Continue For
            Dim datos As ProcesoContabilizacion.DataCrearApunteEnDocumento = ApunteTesoreria.Crear(doc, "AlbaranCompra", Metodo, elem, ApunteTesoreria.Texto(elem, "CCMercancia"), ApunteTesoreria.Importe(elem, "ImporteA"), services)
            If Not datos Is Nothing AndAlso datos.IDApunte > 0 Then
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf PrcCrearAsientoAlbaranCompra.CrearAnalitica, datos, services)
            End If
        Next
    End Sub

End Class
