Option Compare Text

Partial Public Class ProcesoFacturacionVenta

    ''' <summary>
    ''' The maintenance work orders' control lines still to invoice (vCIFacturacionVentaOT: lines not
    ''' invoiced of billable orders with a customer), as the filter asks.
    ''' </summary>
    <Task()> Public Shared Function GetDatosFacturacionOT(ByVal data As Filter, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter("vCIFacturacionVentaOT", data, , "IDCliente, IDOT, IDMntoOTControl")
    End Function

    ''' <summary>A proposal made of work orders' control lines (its lines carry IDMntoOTControl).</summary>
    Public Shared Function EsPropuestaOTs(ByVal propuesta As ResultFacturacion) As Boolean
        Return Not propuesta Is Nothing AndAlso Not propuesta.PropuestaLineas Is Nothing AndAlso propuesta.PropuestaLineas.Columns.Contains("IDMntoOTControl")
    End Function

    ''' <summary>
    ''' The invoices the control lines make, one per customer, currency and payment method of their
    ''' work orders: a line per control line at its sale price (PrecioVentaA) and amount
    ''' (ImporteVentaA), its quantity the hours of labour (TiempoOperario), the quantity of material
    ''' (QConsumida), else 1 (contracts, expenses); the VAT of the article, else of the customer; the
    ''' invoice's counter (the one given, else the default of FacturaVentaCabecera), date (the one
    ''' given, else today) and year; the customer's payment terms. Lines already invoiced, or of an
    ''' order that is not billable or has no customer, are left out with an error in the log.
    ''' </summary>
    Public Shared Function ProponerOTs(ByVal IDMntoOTControl() As Integer, ByVal IDContador As String, ByVal fecha As Date, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = NuevaPropuestaFacturas()
        r.PropuestaLineas = NuevaPropuestaLineas()
        r.PropuestaLineas.Columns.Add("IDOT", GetType(Integer))
        r.PropuestaLineas.Columns.Add("IDMntoOTControl", GetType(Integer))
        If IDMntoOTControl Is Nothing OrElse IDMntoOTControl.Length = 0 Then Return r

        If fecha = Date.MinValue Then fecha = Today
        If Length(IDContador) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(FacturaVentaCabecera).Name, services)
            If Not dc Is Nothing Then IDContador = dc.CounterID & String.Empty
        End If

        Dim ids As New List(Of Object)
        For Each id As Integer In IDMntoOTControl
            If Not ids.Contains(id) Then ids.Add(id)
        Next
        Dim dtLin As DataTable = BusinessHelper.CreateBusinessObject("MntoOTControlLinea").Filter(New InListFilterItem("IDMntoOTControl", ids.ToArray(), FilterType.Numeric), "IDOT, IDMntoOTControl")
        Dim ordenes As New Hashtable
        Dim facturas As New Hashtable
        For Each drLin As DataRow In dtLin.Rows
            Dim drOT As DataRow = ordenes(drLin("IDOT"))
            If drOT Is Nothing Then
                Dim dtOT As DataTable = BusinessHelper.CreateBusinessObject("MntoOT").SelOnPrimaryKey(drLin("IDOT"))
                If dtOT.Rows.Count = 0 Then Continue For
                drOT = dtOT.Rows(0)
                ordenes(drLin("IDOT")) = drOT
            End If
            If Nz(drLin("Facturado"), False) Then
                r.Log.AddError(" O.T.: " & drOT("NROT"), "La línea " & drLin("IDMntoOTControl") & " ya se ha facturado.")
                Continue For
            End If
            If Not Nz(drOT("Facturable"), False) OrElse Length(drOT("IDCliente")) = 0 Then
                r.Log.AddError(" O.T.: " & drOT("NROT"), "La O.T. no es facturable o no tiene Cliente.")
                Continue For
            End If

            Dim clave As String = (drOT("IDCliente") & String.Empty) & "|" & (drOT("IDMoneda") & String.Empty) & "|" & (drOT("IDFormaPago") & String.Empty)
            Dim drFra As DataRow = facturas(clave)
            If drFra Is Nothing Then
                drFra = r.PropuestaFacturas.NewRow
                drFra("IDFactura") = -(facturas.Count + 1)
                drFra("IDCliente") = drOT("IDCliente")
                Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(drOT("IDCliente"))
                If dtClte.Rows.Count > 0 Then
                    drFra("DescCliente") = dtClte.Rows(0)("DescCliente")
                    drFra("IDCondicionPago") = Nz(drOT("IDCondicionPago"), dtClte.Rows(0)("IDCondicionPago"))
                    drFra("IDFormaPago") = Nz(drOT("IDFormaPago"), dtClte.Rows(0)("IDFormaPago"))
                    If Length(drOT("IDMoneda")) = 0 Then drFra("IDMoneda") = dtClte.Rows(0)("IDMoneda")
                Else
                    drFra("IDCondicionPago") = drOT("IDCondicionPago")
                    drFra("IDFormaPago") = drOT("IDFormaPago")
                End If
                If Length(drOT("IDMoneda")) > 0 Then drFra("IDMoneda") = drOT("IDMoneda")
                drFra("CambioA") = Nz(drOT("CambioA"), 1)
                drFra("CambioB") = Nz(drOT("CambioB"), 1)
                drFra("IDContador") = IDContador
                drFra("FechaFactura") = fecha
                drFra("FechaParaDeclaracion") = fecha
                Dim ejercicio As String = EjercicioPredeterminado(fecha, NegocioGeneral.ContadorB(IDContador, Nothing))
                If Length(ejercicio) > 0 Then drFra("IDEjercicio") = ejercicio
                drFra("BaseImponible") = 0
                drFra("ImpIva") = 0
                drFra("ImpTotal") = 0
                r.PropuestaFacturas.Rows.Add(drFra)
                facturas(clave) = drFra
            End If

            Dim drP As DataRow = r.PropuestaLineas.NewRow
            drP("IDFactura") = drFra("IDFactura")
            drP("IDOT") = drLin("IDOT")
            drP("IDMntoOTControl") = drLin("IDMntoOTControl")
            drP("IDArticulo") = drLin("IDArticulo")
            Dim cantidad As Double
            Select Case CInt(Nz(drLin("Tipo"), 0))
                Case enumOTTipoLineasPrev.ManoObra
                    cantidad = Nz(drLin("TiempoOperario"), 0)
                    drP("DescArticulo") = Nz(drLin("DescCategoria"), drLin("DescOficio"))
                Case enumOTTipoLineasPrev.Material
                    cantidad = Nz(drLin("QConsumida"), 0)
                    drP("DescArticulo") = drLin("DescArticulo")
                Case enumOTTipoLineasPrev.Subcontratas
                    cantidad = 1
                    drP("DescArticulo") = drLin("DescContrata")
                Case Else
                    cantidad = 1
                    drP("DescArticulo") = drLin("DescGasto")
            End Select
            If Length(drP("DescArticulo")) = 0 Then drP("DescArticulo") = drOT("DescOT")
            Dim cambioA As Double = Nz(drFra("CambioA"), 1)
            If cambioA = 0 Then cambioA = 1
            Dim importeA As Double = Nz(drLin("ImporteVentaA"), 0)
            Dim importe As Double = importeA / cambioA
            drP("Cantidad") = cantidad
            drP("Precio") = Nz(drLin("PrecioVentaA"), 0) / cambioA
            drP("Dto1") = 0
            drP("Dto2") = 0
            drP("Dto3") = 0
            drP("UdValoracion") = 1
            drP("Importe") = importe
            drP("ImporteA") = importeA
            drP("ImporteB") = importe * Nz(drFra("CambioB"), 1)
            Dim tipoIva As Object = DBNull.Value
            If Length(drLin("IDArticulo")) > 0 Then
                Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drLin("IDArticulo"))
                If dtArt.Rows.Count > 0 Then tipoIva = dtArt.Rows(0)("IDTipoIva")
            End If
            If Length(tipoIva) = 0 Then
                Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(drOT("IDCliente"))
                If dtClte.Rows.Count > 0 AndAlso dtClte.Columns.Contains("IDTipoIva") Then tipoIva = dtClte.Rows(0)("IDTipoIva")
            End If
            drP("IDTipoIva") = IIf(Length(tipoIva) > 0, tipoIva, DBNull.Value)
            drP("ImpIva") = importe * FacturaVentaCabecera.FactorIva(tipoIva) / 100
            r.PropuestaLineas.Rows.Add(drP)

            drFra("BaseImponible") = drFra("BaseImponible") + importe
            drFra("ImpIva") = drFra("ImpIva") + drP("ImpIva")
            drFra("ImpTotal") = drFra("BaseImponible") + drFra("ImpIva")
        Next
        Return r
    End Function

    ''' <summary>
    ''' Saves each proposed invoice of work orders' control lines in its own transaction: its header
    ''' (numbered by its counter, with the date, declaration date and year the user gave, and its
    ''' totals) and its lines; the control lines become invoiced (Facturado, IDFacturaVenta) and each
    ''' order's EstadoFactura invoiced when none of its lines is left to invoice, else partly. The
    ''' proposal's row takes the invoice's id and number. An invoice whose save fails is rolled back
    ''' and logged; the others go on. The log lists the invoices made (IDElement IDFactura, NElement
    ''' NFactura).
    ''' </summary>
    Public Shared Function GrabarOTs(ByVal propuesta As ResultFacturacion, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = propuesta.PropuestaFacturas
        r.PropuestaLineas = propuesta.PropuestaLineas
        If propuesta.PropuestaFacturas Is Nothing Then Return r
        For Each drFra As DataRow In propuesta.PropuestaFacturas.Select()
            Try
                AdminData.BeginTx()
                Dim lineas() As DataRow = propuesta.PropuestaLineas.Select("IDFactura = " & drFra("IDFactura"), "IDOT, IDMntoOTControl")
                Dim dtCab As DataTable = GrabarFacturaOTs(drFra, lineas, services)
                AdminData.CommitTx(True)
                For Each drP As DataRow In lineas
                    drP("IDFactura") = dtCab.Rows(0)("IDFactura")
                Next
                drFra("IDFactura") = dtCab.Rows(0)("IDFactura")
                drFra("NFactura") = dtCab.Rows(0)("NFactura")
                r.Log.AddCreatedElement(dtCab.Rows(0)("IDFactura"), dtCab.Rows(0)("NFactura") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                r.Log.AddError(" Cliente: " & drFra("IDCliente"), ex.Message)
            End Try
        Next
        Return r
    End Function

    Private Shared Function GrabarFacturaOTs(ByVal drFra As DataRow, ByVal lineas() As DataRow, ByVal services As ServiceProvider) As DataTable
        Dim dtCab As DataTable = New FacturaVentaCabecera().AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDFactura") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(FacturaVentaCabecera).Name, "NFactura", IIf(Length(drFra("IDContador")) > 0, drFra("IDContador"), Nothing))
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para la factura de venta.")
        drCab("NFactura") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaFactura") = drFra("FechaFactura")
        drCab("FechaParaDeclaracion") = Nz(drFra("FechaParaDeclaracion"), drFra("FechaFactura"))
        drCab("IDEjercicio") = IIf(Length(drFra("IDEjercicio")) > 0, drFra("IDEjercicio"), EjercicioPredeterminado(drFra("FechaFactura"), NegocioGeneral.ContadorB(drCab("IDContador") & String.Empty, Nothing)))
        For Each campo As String In New String() {"IDCliente", "IDMoneda", "CambioA", "CambioB", "IDFormaPago", "IDCondicionPago", "BaseImponible", "ImpIva", "ImpTotal"}
            drCab(campo) = drFra(campo)
        Next
        drCab("BaseImponibleA") = Nz(drFra("BaseImponible"), 0) * Nz(drFra("CambioA"), 1)
        drCab("Estado") = enumfvcEstado.fvcNoContabilizado
        dtCab.Rows.Add(drCab)

        Dim dtLin As DataTable = New FacturaVentaLinea().AddNew()
        Dim oCtl As BusinessHelper = BusinessHelper.CreateBusinessObject("MntoOTControlLinea")
        Dim dtCtl As DataTable = Nothing
        Dim ordenes As New List(Of Object)
        For Each drP As DataRow In lineas
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaFactura") = AdminData.GetAutoNumeric
            drLin("IDFactura") = drCab("IDFactura")
            For Each campo As String In New String() {"IDArticulo", "DescArticulo", "Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion", "Importe", "ImporteA", "ImporteB", "IDTipoIva", "ImpIva"}
                drLin(campo) = drP(campo)
            Next
            dtLin.Rows.Add(drLin)

            Dim dtC As DataTable = oCtl.SelOnPrimaryKey(drP("IDMntoOTControl"))
            If dtC.Rows.Count = 0 Then ApplicationService.GenerateError("La línea | de la O.T. no existe.", drP("IDMntoOTControl"))
            Dim drC As DataRow = dtC.Rows(0)
            If Nz(drC("Facturado"), False) Then ApplicationService.GenerateError("La línea | de la O.T. ya se ha facturado.", drP("IDMntoOTControl"))
            drC("Facturado") = True
            drC("IDFacturaVenta") = drCab("IDFactura")
            If dtCtl Is Nothing Then dtCtl = dtC.Clone
            dtCtl.ImportRow(drC)
            If Not ordenes.Contains(drC("IDOT")) Then ordenes.Add(drC("IDOT"))
        Next

        BusinessHelper.UpdateTable(GetType(FacturaVentaCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(FacturaVentaLinea).Name, dtLin)
        If Not dtCtl Is Nothing Then BusinessHelper.UpdateTable("MntoOTControlLinea", dtCtl)
        Dim oOT As BusinessHelper = BusinessHelper.CreateBusinessObject("MntoOT")
        For Each IDOT As Object In ordenes
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDOT", IDOT))
            f.Add(New BooleanFilterItem("Facturado", False))
            Dim pendientes As Integer = oCtl.Filter(f).Rows.Count
            Dim dtOT As DataTable = oOT.SelOnPrimaryKey(IDOT)
            If dtOT.Rows.Count > 0 Then
                dtOT.Rows(0)("EstadoFactura") = IIf(pendientes = 0, enumotEstadoFactura.otFacturado, enumotEstadoFactura.otParcFacturado)
                BusinessHelper.UpdateTable("MntoOT", dtOT)
            End If
        Next
        Return dtCab
    End Function

End Class
