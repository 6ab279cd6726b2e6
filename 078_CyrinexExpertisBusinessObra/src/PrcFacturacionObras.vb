''' <summary>
''' The promotion due dates to invoice (IDLocalVencimiento of tbObraPromoLocalVencimiento), the counter of
''' the invoices (empty: the default of FacturaVentaCabecera), how they are grouped
''' (enumTipoFacturacionPromociones: one invoice per unit, per customer, or none: one per due date; -1 as
''' none) and the kind of invoice the run makes (FacturaObraPromocion, or AnticipoFactObra for the units'
''' final invoices).
''' </summary>
<Serializable()> Public Class DataPrcFacturacionObras
    Public IDVencimientos() As Object
    Public IDContador As String
    Public AgruparPor As Integer
    Public TipoFactura As enumTipoFactura
    Public Sub New(ByVal IDVencimientos() As Object, ByVal IDContador As String, ByVal AgruparPor As Integer, ByVal TipoFactura As enumTipoFactura)
        Me.IDVencimientos = IDVencimientos
        Me.IDContador = IDContador
        Me.AgruparPor = AgruparPor
        Me.TipoFactura = TipoFactura
    End Sub
End Class

''' <summary>
''' The proposal of the invoicing of a promotion's due dates (043 CIFacturacion): the invoices they make,
''' which the user reviews in the provisional invoicing dialog before PrcActualizarFactura saves them
''' (it marks the due dates invoiced). Nothing is saved here.
''' </summary>
Public Class PrcFacturacionObras
    Inherits Process(Of DataPrcFacturacionObras, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcFacturacionObras, ResultFacturacion)(AddressOf Facturar)
    End Sub

    ''' <summary>
    ''' One proposed invoice per group of due dates (per unit and customer, per customer, or per due date),
    ''' dated today, with its counter, the customer's payment terms and the due date's payment method; each
    ''' due date not yet invoiced is a line: its article (the projects' invoicing article), description,
    ''' amount (ImpVencimientoA in the currency of the company) and VAT type. A due date already invoiced or
    ''' with no customer is left out with an error in the log.
    ''' </summary>
    <Task()> Public Shared Function Facturar(ByVal data As DataPrcFacturacionObras, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = NuevaPropuestaFacturas()
        r.PropuestaLineas = NuevaPropuestaLineas()
        If data.IDVencimientos Is Nothing OrElse data.IDVencimientos.Length = 0 Then Return r

        Dim IDContador As String = data.IDContador
        If Length(IDContador) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(FacturaVentaCabecera).Name, services)
            If Not dc Is Nothing Then IDContador = dc.CounterID & String.Empty
        End If
        Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
        Dim fecha As Date = Today

        Dim facturas As New Hashtable
        Dim vistos As New List(Of Integer)
        Dim oVto As New ObraPromoLocalVencimiento
        For Each id As Object In data.IDVencimientos
            If vistos.Contains(CInt(id)) Then Continue For
            vistos.Add(CInt(id))
            Dim dtVto As DataTable = oVto.SelOnPrimaryKey(id)
            If dtVto.Rows.Count = 0 Then Continue For
            Dim drVto As DataRow = dtVto.Rows(0)
            If Nz(drVto("Facturado"), False) Then
                r.Log.AddError(" Vencimiento: " & id, "Ya está facturado.")
                Continue For
            End If
            If Length(drVto("IDCliente")) = 0 Then
                r.Log.AddError(" Vencimiento: " & id, "No tiene cliente.")
                Continue For
            End If

            Dim clave As String
            Select Case data.AgruparPor
                Case enumTipoFacturacionPromociones.PorLocal
                    clave = drVto("IDLocal") & "|" & drVto("IDCliente")
                Case enumTipoFacturacionPromociones.PorCliente
                    clave = drVto("IDCliente") & String.Empty
                Case Else
                    clave = "V" & id
            End Select

            Dim drFra As DataRow = facturas(clave)
            If drFra Is Nothing Then
                drFra = r.PropuestaFacturas.NewRow
                drFra("IDFactura") = -(facturas.Count + 1)
                drFra("IDCliente") = drVto("IDCliente")
                Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(drVto("IDCliente"))
                If dtClte.Rows.Count > 0 Then
                    drFra("DescCliente") = dtClte.Rows(0)("DescCliente")
                    drFra("IDCondicionPago") = dtClte.Rows(0)("IDCondicionPago")
                    drFra("IDFormaPago") = Nz(drVto("IDFormaPago"), dtClte.Rows(0)("IDFormaPago"))
                Else
                    drFra("IDFormaPago") = drVto("IDFormaPago")
                End If
                drFra("IDMoneda") = monedaA.ID
                drFra("CambioA") = 1
                drFra("CambioB") = IIf(monedaA.CambioB = 0, 1, monedaA.CambioB)
                drFra("IDContador") = IDContador
                drFra("FechaFactura") = fecha
                drFra("FechaParaDeclaracion") = fecha
                drFra("BaseImponible") = 0
                drFra("ImpIva") = 0
                drFra("ImpTotal") = 0
                r.PropuestaFacturas.Rows.Add(drFra)
                facturas(clave) = drFra
            End If

            Dim drP As DataRow = r.PropuestaLineas.NewRow
            drP("IDFactura") = drFra("IDFactura")
            drP("IDLocalVencimiento") = drVto("IDLocalVencimiento")
            drP("IDArticulo") = drVto("IDArticulo")
            drP("DescArticulo") = IIf(Length(drVto("DescVencimiento")) > 0, drVto("DescVencimiento"), DBNull.Value)
            Dim importe As Double = xRound(Nz(drVto("ImpVencimientoA"), 0), monedaA.NDecimalesImporte)
            drP("Cantidad") = 1
            drP("Precio") = importe
            drP("Dto1") = 0
            drP("Dto2") = 0
            drP("Dto3") = 0
            drP("UdValoracion") = 1
            drP("Importe") = importe
            drP("ImporteA") = importe
            drP("ImporteB") = xRound(importe * drFra("CambioB"), monedaA.NDecimalesImporte)
            drP("IDTipoIva") = IIf(Length(drVto("IDTipoIVA")) > 0, drVto("IDTipoIVA"), DBNull.Value)
            drP("ImpIva") = xRound(importe * FactorIva(drVto("IDTipoIVA")) / 100, monedaA.NDecimalesImporte)
            r.PropuestaLineas.Rows.Add(drP)

            drFra("BaseImponible") = drFra("BaseImponible") + importe
            drFra("ImpIva") = drFra("ImpIva") + drP("ImpIva")
            drFra("ImpTotal") = drFra("BaseImponible") + drFra("ImpIva")
        Next
        Return r
    End Function

    Private Shared Function FactorIva(ByVal IDTipoIva As Object) As Double
        If Length(IDTipoIva) = 0 Then Return 0
        Dim dt As DataTable = New TipoIva().SelOnPrimaryKey(IDTipoIva)
        If dt.Rows.Count = 0 Then Return 0
        Return Nz(dt.Rows(0)("Factor"), 0)
    End Function

    ''' <summary>The invoices of the proposal: the columns PrcActualizarFactura saves.</summary>
    Private Shared Function NuevaPropuestaFacturas() As DataTable
        Dim dt As New DataTable("PropuestaFacturas")
        dt.Columns.Add("IDFactura", GetType(Integer))
        For Each c As String In New String() {"NFactura", "IDCliente", "DescCliente", "IDEjercicio", "IDContador", "IDMoneda", "IDFormaPago", "IDCondicionPago", "IDCentroGestion", "IDTPV"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("FechaFactura", GetType(Date))
        dt.Columns.Add("FechaParaDeclaracion", GetType(Date))
        For Each c As String In New String() {"CambioA", "CambioB", "BaseImponible", "ImpIva", "ImpTotal"}
            dt.Columns.Add(c, GetType(Double))
        Next
        Return dt
    End Function

    ''' <summary>The lines of the proposal: those of a delivery note's invoicing, with the due date each invoices instead of a note.</summary>
    Private Shared Function NuevaPropuestaLineas() As DataTable
        Dim dt As New DataTable("PropuestaLineas")
        dt.Columns.Add("IDFactura", GetType(Integer))
        dt.Columns.Add("IDAlbaran", GetType(Integer))
        dt.Columns.Add("IDLineaAlbaran", GetType(Integer))
        dt.Columns.Add("IDLocalVencimiento", GetType(Integer))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("DescArticulo", GetType(String))
        For Each c As String In New String() {"Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion", "Importe", "ImporteA", "ImporteB"}
            dt.Columns.Add(c, GetType(Double))
        Next
        dt.Columns.Add("IDTipoIva", GetType(String))
        dt.Columns.Add("ImpIva", GetType(Double))
        Return dt
    End Function

End Class
