''' <summary>The projects' billing milestones to invoice (IDVencimiento of tbObraTrabajoFacturacion).</summary>
<Serializable()> Public Class DataPrcFacturacionHitosObra
    Public IDVencimientos() As Object
    Public Sub New(ByVal IDVencimientos() As Object)
        Me.IDVencimientos = IDVencimientos
    End Sub
End Class

''' <summary>
''' The invoicing of projects' billing milestones (044 CIFacturacionObras, FACTOBRAS): the proposal of
''' their invoices, saved as project invoices (tfObra) by 077's ProcesoFacturacionVenta.GrabarVencimientos,
''' which marks the milestones invoiced.
''' </summary>
Public Class PrcFacturacionHitosObra
    Inherits Process(Of DataPrcFacturacionHitosObra, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcFacturacionHitosObra, ResultFacturacion)(AddressOf Proponer)
        Me.AddTask(Of ResultFacturacion, ResultFacturacion)(AddressOf Grabar)
    End Sub

    ''' <summary>
    ''' One invoice per project, to the project's client, dated today, with the default counter, the
    ''' milestone's payment terms and currency; each milestone not yet invoiced is a line: its article,
    ''' description, amount (ImpVencimientoA, in the currency of the company) and VAT type. A milestone
    ''' already invoiced, or of a project with no client, is left out with an error in the log.
    ''' </summary>
    <Task()> Public Shared Function Proponer(ByVal data As DataPrcFacturacionHitosObra, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As ResultFacturacion = ProcesoFacturacionVenta.NuevaPropuestaHitosObra()
        If data.IDVencimientos Is Nothing OrElse data.IDVencimientos.Length = 0 Then Return r

        Dim NDecimales As Integer = services.GetService(Of MonedaCache)().MonedaA.NDecimalesImporte
        Dim facturas As New Hashtable
        Dim vistos As New List(Of Integer)
        Dim oHito As New ObraTrabajoFacturacion
        For Each id As Object In data.IDVencimientos
            If vistos.Contains(CInt(id)) Then Continue For
            vistos.Add(CInt(id))
            Dim dtHito As DataTable = oHito.SelOnPrimaryKey(id)
            If dtHito.Rows.Count = 0 Then Continue For
            Dim drHito As DataRow = dtHito.Rows(0)
            If Nz(drHito("Facturado"), False) Then
                r.Log.AddError(" Hito: " & drHito("DescVencimiento"), "Ya está facturado.")
                Continue For
            End If

            Dim drFra As DataRow = facturas(CInt(drHito("IDObra")))
            If drFra Is Nothing Then
                Dim objObra As ObraCabeceraInfo = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))().GetEntity(drHito("IDObra"))
                If Length(objObra.IDCliente) = 0 Then
                    r.Log.AddError(" Obra: " & objObra.NObra, "No tiene cliente.")
                    Continue For
                End If
                Dim objCliente As ClienteInfo = services.GetService(Of EntityInfoCache(Of ClienteInfo))().GetEntity(objObra.IDCliente)
                drFra = r.PropuestaFacturas.NewRow
                drFra("IDFactura") = -(facturas.Count + 1)
                drFra("IDCliente") = objObra.IDCliente
                drFra("DescCliente") = objCliente.DescCliente
                drFra("IDFormaPago") = Nz(drHito("IDFormaPago"), objCliente.FormaPago)
                drFra("IDCondicionPago") = Nz(drHito("IDCondicionPago"), objCliente.CondicionPago)
                drFra("IDMoneda") = Nz(drHito("IDMoneda"), objObra.IDMoneda)
                drFra("CambioA") = Nz(drHito("CambioA"), 1)
                drFra("CambioB") = Nz(drHito("CambioB"), 1)
                drFra("IDCentroGestion") = objObra.IDCentroGestion
                drFra("FechaFactura") = Today
                drFra("FechaParaDeclaracion") = Today
                drFra("BaseImponible") = 0
                drFra("ImpIva") = 0
                drFra("ImpTotal") = 0
                r.PropuestaFacturas.Rows.Add(drFra)
                facturas(CInt(drHito("IDObra"))) = drFra
            End If

            Dim cambioA As Double = Nz(drFra("CambioA"), 1)
            If cambioA = 0 Then cambioA = 1
            Dim importeA As Double = Nz(drHito("ImpVencimientoA"), 0)
            Dim importe As Double = xRound(importeA / cambioA, NDecimales)
            Dim factorIva As Double = 0
            If Length(drHito("IDTipoIva")) > 0 Then factorIva = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, drHito("IDTipoIva"), services)

            Dim drP As DataRow = r.PropuestaLineas.NewRow
            drP("IDFactura") = drFra("IDFactura")
            drP("IDObra") = drHito("IDObra")
            drP("IDTrabajo") = drHito("IDTrabajo")
            drP("IDVencimiento") = drHito("IDVencimiento")
            drP("IDArticulo") = drHito("IDArticulo")
            drP("DescArticulo") = IIf(Length(drHito("DescVencimiento")) > 0, drHito("DescVencimiento"), drHito("DescArticulo"))
            drP("Cantidad") = 1
            drP("Precio") = importe
            drP("Dto1") = 0
            drP("Dto2") = 0
            drP("Dto3") = 0
            drP("UdValoracion") = 1
            drP("Importe") = importe
            drP("ImporteA") = importeA
            drP("ImporteB") = xRound(importe * Nz(drFra("CambioB"), 1), NDecimales)
            drP("IDTipoIva") = IIf(Length(drHito("IDTipoIva")) > 0, drHito("IDTipoIva"), DBNull.Value)
            drP("ImpIva") = xRound(importe * factorIva / 100, NDecimales)
            r.PropuestaLineas.Rows.Add(drP)

            drFra("BaseImponible") = drFra("BaseImponible") + importe
            drFra("ImpIva") = drFra("ImpIva") + drP("ImpIva")
            drFra("ImpTotal") = drFra("BaseImponible") + drFra("ImpIva")
        Next
        Return r
    End Function

    ''' <summary>Saves the proposal's invoices as project invoices (tfObra), marking their milestones invoiced.</summary>
    <Task()> Public Shared Function Grabar(ByVal data As ResultFacturacion, ByVal services As ServiceProvider) As ResultFacturacion
        Return ProcesoFacturacionVenta.GrabarVencimientos(data, enumTipoFactura.tfObra, services, "ObraTrabajoFacturacion", "IDVencimiento")
    End Function

End Class
