Option Compare Text

''' <summary>The sales delivery notes to invoice (all their lines not yet invoiced), the counter of the invoices (empty: the default of FacturaVentaCabecera), their date (none: today), and whether the run is a proposal the user confirms before it is saved (PrcActualizarFactura saves it).</summary>
<Serializable()> Public Class DataPrcFacturacionGeneral
    Public IDAlbaranes() As Integer
    Public IDContador As String
    Public FechaFactura As Date
    Public Propuesta As Boolean
    Public Sub New(ByVal IDAlbaranes() As Integer, ByVal IDContador As String, ByVal FechaFactura As Date, ByVal Propuesta As Boolean)
        Me.IDAlbaranes = IDAlbaranes
        Me.IDContador = IDContador
        Me.FechaFactura = FechaFactura
        Me.Propuesta = Propuesta
    End Sub
End Class

''' <summary>
''' The proposal of the invoicing of sales delivery notes (the till's tickets, the general invoicing):
''' see ProcesoFacturacionVenta.Proponer. Nothing is saved.
''' </summary>
Public Class PrcFacturacionGeneral
    Inherits Process(Of DataPrcFacturacionGeneral, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcFacturacionGeneral, ResultFacturacion)(AddressOf Facturar)
    End Sub

    <Task()> Public Shared Function Facturar(ByVal data As DataPrcFacturacionGeneral, ByVal services As ServiceProvider) As ResultFacturacion
        Return ProcesoFacturacionVenta.Proponer(data.IDAlbaranes, data.IDContador, data.FechaFactura, services)
    End Function

End Class

''' <summary>
''' Saves the sales invoices of a proposal as the user accepted it (see ProcesoFacturacionVenta.Grabar);
''' the result's log lists the invoices made and its PropuestaFacturas carries their ids and numbers.
''' </summary>
Public Class PrcActualizarFactura
    Inherits Process(Of DataPrcActualizarFactura, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcActualizarFactura, ResultFacturacion)(AddressOf ActualizarFacturas)
    End Sub

    <Task()> Public Shared Function ActualizarFacturas(ByVal data As DataPrcActualizarFactura, ByVal services As ServiceProvider) As ResultFacturacion
        Return ProcesoFacturacionVenta.Grabar(data.Resultado, services)
    End Function

End Class

''' <summary>The sales invoicing of delivery notes: the proposal of invoices and their saving.</summary>
Public Class ProcesoFacturacionVenta

    ''' <summary>
    ''' The invoices the notes make, one per customer, currency and payment method of the notes: each
    ''' line not yet invoiced, in its quantity, price and discounts, its VAT that of the line (else of
    ''' the article); the invoice's taxable base, VAT and total; its counter (the one given, else the
    ''' default of FacturaVentaCabecera), date (the one given, else today), declaration date and the
    ''' default year of that date; the customer's payment terms. Notes with nothing to invoice are left
    ''' out with an error in the log.
    ''' </summary>
    Public Shared Function Proponer(ByVal IDAlbaranes() As Integer, ByVal IDContador As String, ByVal fecha As Date, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = NuevaPropuestaFacturas()
        r.PropuestaLineas = NuevaPropuestaLineas()
        If IDAlbaranes Is Nothing OrElse IDAlbaranes.Length = 0 Then Return r

        If fecha = Date.MinValue Then fecha = Today
        If Length(IDContador) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(FacturaVentaCabecera).Name, services)
            If Not dc Is Nothing Then IDContador = dc.CounterID & String.Empty
        End If

        Dim facturas As New Hashtable
        Dim vistos As New List(Of Integer)
        For Each IDAlbaran As Integer In IDAlbaranes
            If vistos.Contains(IDAlbaran) Then Continue For
            vistos.Add(IDAlbaran)
            Dim dtAlb As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran)
            If dtAlb.Rows.Count = 0 Then Continue For
            Dim drAlb As DataRow = dtAlb.Rows(0)
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDAlbaran", IDAlbaran))
            f.Add(New NumberFilterItem("EstadoFactura", FilterOperator.NotEqual, enumavlEstadoFactura.avlFacturado))
            Dim dtLin As DataTable = New AlbaranVentaLinea().Filter(f, "IDLineaAlbaran")
            If dtLin.Rows.Count = 0 Then
                r.Log.AddError(" Albarán: " & drAlb("NAlbaran"), "No tiene líneas pendientes de facturar.")
                Continue For
            End If

            Dim clave As String = (drAlb("IDCliente") & String.Empty) & "|" & (drAlb("IDMoneda") & String.Empty) & "|" & (drAlb("IDFormaPago") & String.Empty)
            Dim drFra As DataRow = facturas(clave)
            If drFra Is Nothing Then
                drFra = r.PropuestaFacturas.NewRow
                drFra("IDFactura") = -(facturas.Count + 1)
                drFra("IDCliente") = drAlb("IDCliente")
                Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(drAlb("IDCliente"))
                If dtClte.Rows.Count > 0 Then
                    drFra("DescCliente") = dtClte.Rows(0)("DescCliente")
                    drFra("IDCondicionPago") = dtClte.Rows(0)("IDCondicionPago")
                    drFra("IDFormaPago") = Nz(drAlb("IDFormaPago"), dtClte.Rows(0)("IDFormaPago"))
                Else
                    drFra("IDFormaPago") = drAlb("IDFormaPago")
                End If
                drFra("IDMoneda") = drAlb("IDMoneda")
                drFra("CambioA") = Nz(drAlb("CambioA"), 1)
                drFra("CambioB") = Nz(drAlb("CambioB"), 1)
                drFra("IDCentroGestion") = drAlb("IDCentroGestion")
                drFra("IDTPV") = drAlb("IDTPV")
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

            For Each drLin As DataRow In dtLin.Rows
                Dim drP As DataRow = r.PropuestaLineas.NewRow
                drP("IDFactura") = drFra("IDFactura")
                drP("IDAlbaran") = drLin("IDAlbaran")
                drP("IDLineaAlbaran") = drLin("IDLineaAlbaran")
                drP("IDArticulo") = drLin("IDArticulo")
                drP("DescArticulo") = drLin("DescArticulo")
                drP("Cantidad") = Nz(drLin("QServida"), 0)
                drP("Precio") = Nz(drLin("Precio"), 0)
                drP("Dto1") = Nz(drLin("Dto1"), 0)
                drP("Dto2") = Nz(drLin("Dto2"), 0)
                drP("Dto3") = Nz(drLin("Dto3"), 0)
                Dim udValoracion As Double = Nz(drLin("UdValoracion"), 1)
                If udValoracion = 0 Then udValoracion = 1
                drP("UdValoracion") = udValoracion
                Dim importe As Double = Nz(drLin("Importe"), drP("Cantidad") * drP("Precio") * (1 - drP("Dto1") / 100) * (1 - drP("Dto2") / 100) * (1 - drP("Dto3") / 100) / udValoracion)
                drP("Importe") = importe
                drP("ImporteA") = importe * drFra("CambioA")
                drP("ImporteB") = importe * drFra("CambioB")
                Dim tipoIva As Object = drLin("IDTipoIva")
                If Length(tipoIva) = 0 Then
                    Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drLin("IDArticulo"))
                    If dtArt.Rows.Count > 0 Then tipoIva = dtArt.Rows(0)("IDTipoIva")
                End If
                drP("IDTipoIva") = IIf(Length(tipoIva) > 0, tipoIva, DBNull.Value)
                drP("ImpIva") = importe * FacturaVentaCabecera.FactorIva(tipoIva) / 100
                r.PropuestaLineas.Rows.Add(drP)

                drFra("BaseImponible") = drFra("BaseImponible") + importe
                drFra("ImpIva") = drFra("ImpIva") + drP("ImpIva")
                drFra("ImpTotal") = drFra("BaseImponible") + drFra("ImpIva")
            Next
        Next
        Return r
    End Function

    ''' <summary>
    ''' Saves each proposed invoice in its own transaction: its header (numbered by its counter, with
    ''' the date, declaration date and year the user gave, and its totals, also in currency A), its
    ''' lines, its taxable bases (one per VAT type of its lines), and the notes it invoices (their lines
    ''' and the notes become invoiced). The proposal's row takes the invoice's id and number. An invoice
    ''' whose save fails is rolled back and logged; the others go on. The log lists the invoices made
    ''' (IDElement IDFactura, NElement NFactura).
    ''' </summary>
    Public Shared Function Grabar(ByVal propuesta As ResultFacturacion, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = propuesta.PropuestaFacturas
        r.PropuestaLineas = propuesta.PropuestaLineas
        If propuesta.PropuestaFacturas Is Nothing Then Return r
        For Each drFra As DataRow In propuesta.PropuestaFacturas.Select()
            Try
                AdminData.BeginTx()
                Dim lineas() As DataRow = propuesta.PropuestaLineas.Select("IDFactura = " & drFra("IDFactura"), "IDAlbaran, IDLineaAlbaran")
                Dim dtCab As DataTable = GrabarFactura(drFra, lineas, services)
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

    Private Shared Function GrabarFactura(ByVal drFra As DataRow, ByVal lineas() As DataRow, ByVal services As ServiceProvider) As DataTable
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
        For Each campo As String In New String() {"IDCliente", "IDMoneda", "CambioA", "CambioB", "IDFormaPago", "IDCondicionPago", "IDCentroGestion", "IDTPV", "BaseImponible", "ImpIva", "ImpTotal"}
            drCab(campo) = drFra(campo)
        Next
        drCab("BaseImponibleA") = Nz(drFra("BaseImponible"), 0) * Nz(drFra("CambioA"), 1)
        drCab("ImpIvaA") = Nz(drFra("ImpIva"), 0) * Nz(drFra("CambioA"), 1)
        drCab("ImpTotalA") = Nz(drFra("ImpTotal"), 0) * Nz(drFra("CambioA"), 1)
        drCab("Estado") = enumfvcEstado.fvcNoContabilizado
        dtCab.Rows.Add(drCab)

        Dim dtBases As DataTable = New FacturaVentaBaseImponible().AddNew()
        Dim bases As New Dictionary(Of String, DataRow)(StringComparer.OrdinalIgnoreCase)
        Dim dtLin As DataTable = New FacturaVentaLinea().AddNew()
        Dim oAlbLin As New AlbaranVentaLinea
        Dim dtAlbLin As DataTable = Nothing
        Dim albaranes As New List(Of Object)
        For Each drP As DataRow In lineas
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaFactura") = AdminData.GetAutoNumeric
            drLin("IDFactura") = drCab("IDFactura")
            For Each campo As String In New String() {"IDAlbaran", "IDLineaAlbaran", "IDArticulo", "DescArticulo", "Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion", "Importe", "ImporteA", "ImporteB", "IDTipoIva", "ImpIva"}
                drLin(campo) = drP(campo)
            Next
            dtLin.Rows.Add(drLin)

            If Length(drP("IDTipoIva")) > 0 Then
                Dim drBase As DataRow = Nothing
                If Not bases.TryGetValue(CStr(drP("IDTipoIva")), drBase) Then
                    drBase = dtBases.NewRow
                    drBase("IDFactura") = drCab("IDFactura")
                    drBase("IDTipoIva") = drP("IDTipoIva")
                    drBase("Factor") = FacturaVentaCabecera.FactorIva(drP("IDTipoIva"))
                    drBase("BaseImponible") = 0 : drBase("BaseImponibleA") = 0 : drBase("ImpIva") = 0 : drBase("ImpIvaA") = 0
                    dtBases.Rows.Add(drBase)
                    bases(CStr(drP("IDTipoIva"))) = drBase
                End If
                drBase("BaseImponible") += Nz(drP("Importe"), 0)
                drBase("BaseImponibleA") += Nz(drP("ImporteA"), 0)
                drBase("ImpIva") += Nz(drP("ImpIva"), 0)
                drBase("ImpIvaA") += Nz(drP("ImpIva"), 0) * Nz(drFra("CambioA"), 1)
            End If

            Dim dtA As DataTable = oAlbLin.SelOnPrimaryKey(drP("IDLineaAlbaran"))
            Dim drA As DataRow = dtA.Rows(0)
            If Nz(drA("EstadoFactura"), 0) = enumavlEstadoFactura.avlFacturado Then
                ApplicationService.GenerateError("La línea de albarán | ya se ha facturado.", drP("IDLineaAlbaran"))
            End If
            drA("EstadoFactura") = enumavlEstadoFactura.avlFacturado
            If dtAlbLin Is Nothing Then dtAlbLin = dtA.Clone
            dtAlbLin.ImportRow(drA)
            If Not albaranes.Contains(drP("IDAlbaran")) Then albaranes.Add(drP("IDAlbaran"))
        Next

        BusinessHelper.UpdateTable(GetType(FacturaVentaCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(FacturaVentaLinea).Name, dtLin)
        BusinessHelper.UpdateTable(GetType(FacturaVentaBaseImponible).Name, dtBases)
        If Not dtAlbLin Is Nothing Then BusinessHelper.UpdateTable(GetType(AlbaranVentaLinea).Name, dtAlbLin)
        For Each IDAlbaran As Object In albaranes
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDAlbaran", IDAlbaran))
            f.Add(New NumberFilterItem("EstadoFactura", FilterOperator.NotEqual, enumavlEstadoFactura.avlFacturado))
            Dim pendientes As Integer = New AlbaranVentaLinea().Filter(f).Rows.Count
            Dim dtAlb As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran)
            If dtAlb.Rows.Count > 0 Then
                dtAlb.Rows(0)("Estado") = IIf(pendientes = 0, enumavcEstadoFactura.avcFacturado, enumavcEstadoFactura.avcParcFacturado)
                BusinessHelper.UpdateTable(GetType(AlbaranVentaCabecera).Name, dtAlb)
            End If
        Next
        Return dtCab
    End Function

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

    Private Shared Function NuevaPropuestaLineas() As DataTable
        Dim dt As New DataTable("PropuestaLineas")
        dt.Columns.Add("IDFactura", GetType(Integer))
        dt.Columns.Add("IDAlbaran", GetType(Integer))
        dt.Columns.Add("IDLineaAlbaran", GetType(Integer))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("DescArticulo", GetType(String))
        For Each c As String In New String() {"Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion", "Importe", "ImporteA", "ImporteB"}
            dt.Columns.Add(c, GetType(Double))
        Next
        dt.Columns.Add("IDTipoIva", GetType(String))
        dt.Columns.Add("ImpIva", GetType(Double))
        Return dt
    End Function

    ''' <summary>The default accounting year of the date, of book A or B (sp_MEPredeterminado / sp_MEPredeterminadoB); empty when there is none.</summary>
    Private Shared Function EjercicioPredeterminado(ByVal fecha As Date, ByVal libroB As Boolean) As String
        Dim dbCom As System.Data.Common.DbCommand = AdminData.GetCommand()
        dbCom.CommandText = IIf(libroB, "sp_MEPredeterminadoB", "sp_MEPredeterminado")
        dbCom.CommandType = CommandType.StoredProcedure
        Dim p0 As System.Data.Common.DbParameter = dbCom.CreateParameter()
        p0.ParameterName = "@dtFecha"
        p0.Value = fecha
        dbCom.Parameters.Add(p0)
        Dim p1 As System.Data.Common.DbParameter = dbCom.CreateParameter()
        p1.ParameterName = "@strEjercicio"
        p1.Direction = ParameterDirection.Output
        p1.Size = 10
        dbCom.Parameters.Add(p1)
        AdminData.Execute(dbCom)
        Return p1.Value & String.Empty
    End Function

End Class
