Option Compare Text

''' <summary>A purchase delivery note line to self-invoice, in the quantity to invoice (QFacturar) and its internal quantity (QIntAFacturar).</summary>
<Serializable()> Public Class DataAutoFact
    Public IDLineaAlbaran As Integer
    Public QFacturar As Double
    Public QIntAFacturar As Double
End Class

''' <summary>The purchase delivery notes to invoice (all they have still to invoice), the counter of the invoices (empty: the default), their date (none: today) and the supplier's invoice number (may be empty).</summary>
<Serializable()> Public Class DataPrcFacturacionCompra
    Public IDAlbaranes() As Integer
    Public IDContador As String
    Public FechaFactura As Date
    Public SuFactura As String
    Public Sub New(ByVal IDAlbaranes() As Integer, ByVal IDContador As String, ByVal FechaFactura As Date, ByVal SuFactura As String)
        Me.IDAlbaranes = IDAlbaranes
        Me.IDContador = IDContador
        Me.FechaFactura = FechaFactura
        Me.SuFactura = SuFactura
    End Sub
End Class

''' <summary>The purchase delivery note lines to self-invoice with their quantities, and as DataPrcFacturacionCompra the counter, date and supplier's number.</summary>
<Serializable()> Public Class DataPrcAutofacturacionCompra
    Public Lineas() As DataAutoFact
    Public IDContador As String
    Public FechaFactura As Date
    Public SuFactura As String
    Public Sub New(ByVal Lineas() As DataAutoFact, ByVal IDContador As String, ByVal FechaFactura As Date, ByVal SuFactura As String)
        Me.Lineas = Lineas
        Me.IDContador = IDContador
        Me.FechaFactura = FechaFactura
        Me.SuFactura = SuFactura
    End Sub
End Class

''' <summary>
''' The proposal of the invoicing of purchase delivery notes: the lines of the notes given still to
''' invoice (QServida less QFacturada; none: left out), all of what they have still to invoice.
''' See ProcesoFacturacionCompra.Proponer.
''' </summary>
Public Class PrcFacturacionCompra
    Inherits Process(Of DataPrcFacturacionCompra, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcFacturacionCompra, ResultFacturacion)(AddressOf Facturar)
    End Sub

    <Task()> Public Shared Function Facturar(ByVal data As DataPrcFacturacionCompra, ByVal services As ServiceProvider) As ResultFacturacion
        Dim lineas As New List(Of DataAutoFact)
        If Not data.IDAlbaranes Is Nothing AndAlso data.IDAlbaranes.Length > 0 Then
            Dim ids As New List(Of Object)
            For Each id As Integer In data.IDAlbaranes
                If Not ids.Contains(id) Then ids.Add(id)
            Next
            Dim f As New Filter
            f.Add(New InListFilterItem("IDAlbaran", ids.ToArray(), FilterType.Numeric))
            f.Add(New NumberFilterItem("EstadoFactura", FilterOperator.NotEqual, enumaclEstadoFactura.aclFacturado))
            For Each dr As DataRow In New AlbaranCompraLinea().Filter(f, "IDAlbaran, IDLineaAlbaran").Rows
                Dim pendiente As Double = Nz(dr("QServida"), 0) - Nz(dr("QFacturada"), 0)
                If pendiente = 0 Then Continue For
                Dim l As New DataAutoFact
                l.IDLineaAlbaran = dr("IDLineaAlbaran")
                l.QFacturar = pendiente
                Dim interna As Double = Nz(dr("QInterna"), Nz(dr("QServida"), 0))
                l.QIntAFacturar = IIf(Nz(dr("QServida"), 0) <> 0, interna * pendiente / Nz(dr("QServida"), 0), pendiente)
                lineas.Add(l)
            Next
        End If
        Return ProcesoFacturacionCompra.Proponer(lineas.ToArray(), data.IDContador, data.FechaFactura, data.SuFactura, services)
    End Function

End Class

''' <summary>
''' The proposal of the self-invoicing of purchase delivery note lines (030's "Facturar"): each line in
''' the quantity given. See ProcesoFacturacionCompra.Proponer.
''' </summary>
Public Class PrcAutofacturacionCompra
    Inherits Process(Of DataPrcAutofacturacionCompra, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAutofacturacionCompra, ResultFacturacion)(AddressOf AutoFacturar)
    End Sub

    <Task()> Public Shared Function AutoFacturar(ByVal data As DataPrcAutofacturacionCompra, ByVal services As ServiceProvider) As ResultFacturacion
        Return ProcesoFacturacionCompra.Proponer(data.Lineas, data.IDContador, data.FechaFactura, data.SuFactura, services)
    End Function

End Class

''' <summary>
''' Saves the purchase invoices of a proposal as the user accepted it (see
''' ProcesoFacturacionCompra.Grabar); the result's log lists the invoices made.
''' </summary>
Public Class PrcActualizarFacturaCompra
    Inherits Process(Of DataPrcActualizarFactura, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcActualizarFactura, ResultFacturacion)(AddressOf ActualizarFacturas)
    End Sub

    <Task()> Public Shared Function ActualizarFacturas(ByVal data As DataPrcActualizarFactura, ByVal services As ServiceProvider) As ResultFacturacion
        Return ProcesoFacturacionCompra.Grabar(data.Resultado, services)
    End Function

End Class

''' <summary>The purchase invoicing of delivery notes: the proposal of invoices and their saving.</summary>
Public Class ProcesoFacturacionCompra

    ''' <summary>
    ''' The invoices the lines make, one per supplier and currency of their notes: each line of an
    ''' article in the quantity given at its note's price and discounts, its VAT that of the article's
    ''' type; the invoice's taxable base, VAT and total; its counter (the one given, else the default of
    ''' FacturaCompraCabecera), date (the one given, else today), declaration date, default year of that
    ''' date, and the supplier's number given. The supplier's number and date are left for the user. A
    ''' quantity of 0, or more than the line has still to invoice, is an error in the log and the line is
    ''' left out. Nothing is saved.
    ''' </summary>
    Public Shared Function Proponer(ByVal lineas() As DataAutoFact, ByVal IDContador As String, ByVal fecha As Date, ByVal SuFactura As String, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = NuevaPropuestaFacturas()
        r.PropuestaLineas = NuevaPropuestaLineas()
        If lineas Is Nothing OrElse lineas.Length = 0 Then Return r

        If fecha = Date.MinValue Then fecha = Today
        If Length(IDContador) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(FacturaCompraCabecera).Name, services)
            If Not dc Is Nothing Then IDContador = dc.CounterID & String.Empty
        End If

        Dim ids(lineas.Length - 1) As Object
        Dim cantidades As New Hashtable
        For i As Integer = 0 To lineas.Length - 1
            ids(i) = lineas(i).IDLineaAlbaran
            cantidades(lineas(i).IDLineaAlbaran) = lineas(i)
        Next
        Dim dtLin As DataTable = New AlbaranCompraLinea().Filter(New InListFilterItem("IDLineaAlbaran", ids, FilterType.Numeric), "IDAlbaran, IDLineaAlbaran")
        Dim cabeceras As New Hashtable
        Dim facturas As New Hashtable
        For Each drLin As DataRow In dtLin.Rows
            Dim q As DataAutoFact = cantidades(CInt(drLin("IDLineaAlbaran")))
            Dim pendiente As Double = Nz(drLin("QServida"), 0) - Nz(drLin("QFacturada"), 0)
            If q.QFacturar = 0 OrElse Math.Abs(q.QFacturar) > Math.Abs(pendiente) + 0.0000001 Then
                r.Log.AddError(" Línea de albarán: " & drLin("IDLineaAlbaran"), "La cantidad a facturar es cero o supera la pendiente de facturar (" & pendiente & ").")
                Continue For
            End If
            If Not cabeceras.ContainsKey(drLin("IDAlbaran")) Then cabeceras(drLin("IDAlbaran")) = New AlbaranCompraCabecera().SelOnPrimaryKey(drLin("IDAlbaran")).Rows(0)
            Dim drAlb As DataRow = cabeceras(drLin("IDAlbaran"))
            Dim clave As String = (drAlb("IDProveedor") & String.Empty) & "|" & (drAlb("IDMoneda") & String.Empty)

            Dim drFra As DataRow = facturas(clave)
            If drFra Is Nothing Then
                drFra = r.PropuestaFacturas.NewRow
                drFra("IDFactura") = -(facturas.Count + 1)
                drFra("IDProveedor") = drAlb("IDProveedor")
                Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(drAlb("IDProveedor"))
                If dtProv.Rows.Count > 0 Then drFra("DescProveedor") = dtProv.Rows(0)("DescProveedor")
                drFra("IDMoneda") = drAlb("IDMoneda")
                drFra("CambioA") = Nz(drAlb("CambioA"), 1)
                drFra("CambioB") = Nz(drAlb("CambioB"), 1)
                drFra("IDContador") = IDContador
                drFra("FechaFactura") = fecha
                drFra("FechaParaDeclaracion") = fecha
                Dim ejercicio As String = EjercicioPredeterminado(fecha, ContadorB(IDContador))
                If Length(ejercicio) > 0 Then drFra("IDEjercicio") = ejercicio
                If Length(SuFactura) > 0 Then drFra("SuFactura") = SuFactura
                drFra("BaseImponible") = 0
                drFra("ImpIVA") = 0
                drFra("ImpTotal") = 0
                r.PropuestaFacturas.Rows.Add(drFra)
                facturas(clave) = drFra
            End If

            Dim drP As DataRow = r.PropuestaLineas.NewRow
            drP("IDFactura") = drFra("IDFactura")
            drP("IDAlbaran") = drLin("IDAlbaran")
            drP("IDLineaAlbaran") = drLin("IDLineaAlbaran")
            drP("IDArticulo") = drLin("IDArticulo")
            drP("DescArticulo") = drLin("DescArticulo")
            drP("Cantidad") = q.QFacturar
            drP("QInterna") = q.QIntAFacturar
            drP("Precio") = Nz(drLin("Precio"), 0)
            drP("Dto1") = Nz(drLin("Dto1"), 0)
            drP("Dto2") = Nz(drLin("Dto2"), 0)
            drP("Dto3") = Nz(drLin("Dto3"), 0)
            Dim udValoracion As Double = Nz(drLin("UdValoracion"), 1)
            If udValoracion = 0 Then udValoracion = 1
            drP("UdValoracion") = udValoracion
            Dim importe As Double = q.QFacturar * drP("Precio") * (1 - drP("Dto1") / 100) * (1 - drP("Dto2") / 100) * (1 - drP("Dto3") / 100) / udValoracion
            drP("Importe") = importe
            drP("ImporteA") = importe * drFra("CambioA")
            drP("ImporteB") = importe * drFra("CambioB")
            Dim tipoIva As Object = DBNull.Value
            Dim factorIva As Double = 0
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drLin("IDArticulo"))
            If dtArt.Rows.Count > 0 AndAlso Length(dtArt.Rows(0)("IDTipoIva")) > 0 Then
                tipoIva = dtArt.Rows(0)("IDTipoIva")
                Dim dtIva As DataTable = New TipoIva().SelOnPrimaryKey(tipoIva)
                If dtIva.Rows.Count > 0 Then factorIva = Nz(dtIva.Rows(0)("Factor"), 0)
            End If
            drP("IDTipoIva") = tipoIva
            drP("ImpIVA") = importe * factorIva / 100
            r.PropuestaLineas.Rows.Add(drP)

            drFra("BaseImponible") = drFra("BaseImponible") + importe
            drFra("ImpIVA") = drFra("ImpIVA") + drP("ImpIVA")
            drFra("ImpTotal") = drFra("BaseImponible") + drFra("ImpIVA")
        Next
        Return r
    End Function

    ''' <summary>
    ''' Saves each proposed invoice in its own transaction: its header (numbered by its counter, with
    ''' the dates, year and supplier's number and date the user gave, and its totals), its lines, and the
    ''' delivery note lines it invoices, which add the quantity to QFacturada and become invoiced (or
    ''' partly, while QFacturada is below QServida). An invoice without the supplier's number or date, or
    ''' whose save fails, is rolled back and logged; the others go on. The log lists the invoices made
    ''' (IDElement IDFactura, NElement NFactura).
    ''' </summary>
    Public Shared Function Grabar(ByVal propuesta As ResultFacturacion, ByVal services As ServiceProvider) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = propuesta.PropuestaFacturas
        r.PropuestaLineas = propuesta.PropuestaLineas
        If propuesta.PropuestaFacturas Is Nothing Then Return r
        For Each drFra As DataRow In propuesta.PropuestaFacturas.Rows
            Try
                If Length(drFra("SuFactura")) = 0 OrElse Length(drFra("SuFechaFactura")) = 0 Then ApplicationService.GenerateError("Debe completar todos los datos nº factura proveedor y fecha")
                AdminData.BeginTx()
                Dim dtCab As DataTable = GrabarFactura(drFra, propuesta.PropuestaLineas.Select("IDFactura = " & drFra("IDFactura"), "IDAlbaran, IDLineaAlbaran"), services)
                AdminData.CommitTx(True)
                r.Log.AddCreatedElement(dtCab.Rows(0)("IDFactura"), dtCab.Rows(0)("NFactura") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                r.Log.AddError(" Proveedor: " & drFra("IDProveedor"), ex.Message)
            End Try
        Next
        Return r
    End Function

    Private Shared Function GrabarFactura(ByVal drFra As DataRow, ByVal lineas() As DataRow, ByVal services As ServiceProvider) As DataTable
        Dim dtCab As DataTable = New FacturaCompraCabecera().AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDFactura") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(FacturaCompraCabecera).Name, "NFactura", IIf(Length(drFra("IDContador")) > 0, drFra("IDContador"), Nothing))
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para la factura de compra.")
        drCab("NFactura") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaFactura") = drFra("FechaFactura")
        drCab("FechaParaDeclaracion") = Nz(drFra("FechaParaDeclaracion"), drFra("FechaFactura"))
        drCab("IDEjercicio") = IIf(Length(drFra("IDEjercicio")) > 0, drFra("IDEjercicio"), EjercicioPredeterminado(drFra("FechaFactura"), ContadorB(drCab("IDContador") & String.Empty)))
        drCab("IDProveedor") = drFra("IDProveedor")
        drCab("IDMoneda") = drFra("IDMoneda")
        drCab("CambioA") = drFra("CambioA")
        drCab("CambioB") = drFra("CambioB")
        drCab("Estado") = enumfccEstado.fccNoContabilizado
        drCab("SuFactura") = drFra("SuFactura")
        drCab("SuFechaFactura") = drFra("SuFechaFactura")
        drCab("BaseImponible") = drFra("BaseImponible")
        drCab("ImpIVA") = drFra("ImpIVA")
        drCab("ImpTotal") = drFra("ImpTotal")
        dtCab.Rows.Add(drCab)

        Dim dtLin As DataTable = New FacturaCompraLinea().AddNew()
        Dim oAlbLin As New AlbaranCompraLinea
        Dim dtAlb As DataTable = Nothing
        For Each drP As DataRow In lineas
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaFactura") = AdminData.GetAutoNumeric
            drLin("IDFactura") = drCab("IDFactura")
            For Each campo As String In New String() {"IDAlbaran", "IDLineaAlbaran", "IDArticulo", "DescArticulo", "Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion", "Importe", "ImporteA", "ImporteB", "IDTipoIva", "ImpIVA"}
                drLin(campo) = drP(campo)
            Next
            dtLin.Rows.Add(drLin)

            ' The delivery note line is invoiced.
            Dim dtA As DataTable = oAlbLin.SelOnPrimaryKey(drP("IDLineaAlbaran"))
            Dim drA As DataRow = dtA.Rows(0)
            If Math.Abs(drP("Cantidad")) > Math.Abs(Nz(drA("QServida"), 0) - Nz(drA("QFacturada"), 0)) + 0.0000001 Then
                ApplicationService.GenerateError("La línea de albarán | ya se ha facturado.", drP("IDLineaAlbaran"))
            End If
            drA("QFacturada") = Nz(drA("QFacturada"), 0) + drP("Cantidad")
            If Math.Abs(drA("QFacturada")) >= Math.Abs(Nz(drA("QServida"), 0)) Then
                drA("EstadoFactura") = enumaclEstadoFactura.aclFacturado
            Else
                drA("EstadoFactura") = enumaclEstadoFactura.aclParcFacturado
            End If
            If dtAlb Is Nothing Then dtAlb = dtA.Clone
            dtAlb.ImportRow(drA)
        Next

        BusinessHelper.UpdateTable(GetType(FacturaCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(FacturaCompraLinea).Name, dtLin)
        If Not dtAlb Is Nothing Then BusinessHelper.UpdateTable(GetType(AlbaranCompraLinea).Name, dtAlb)
        Return dtCab
    End Function

    Private Shared Function NuevaPropuestaFacturas() As DataTable
        Dim dt As New DataTable("PropuestaFacturas")
        dt.Columns.Add("IDFactura", GetType(Integer))
        dt.Columns.Add("IDProveedor", GetType(String))
        dt.Columns.Add("DescProveedor", GetType(String))
        dt.Columns.Add("SuFactura", GetType(String))
        dt.Columns.Add("SuFechaFactura", GetType(Date))
        dt.Columns.Add("FechaFactura", GetType(Date))
        dt.Columns.Add("FechaParaDeclaracion", GetType(Date))
        dt.Columns.Add("IDEjercicio", GetType(String))
        dt.Columns.Add("IDContador", GetType(String))
        dt.Columns.Add("IDMoneda", GetType(String))
        dt.Columns.Add("CambioA", GetType(Double))
        dt.Columns.Add("CambioB", GetType(Double))
        dt.Columns.Add("BaseImponible", GetType(Double))
        dt.Columns.Add("ImpIVA", GetType(Double))
        dt.Columns.Add("ImpTotal", GetType(Double))
        Return dt
    End Function

    Private Shared Function NuevaPropuestaLineas() As DataTable
        Dim dt As New DataTable("PropuestaLineas")
        dt.Columns.Add("IDFactura", GetType(Integer))
        dt.Columns.Add("IDAlbaran", GetType(Integer))
        dt.Columns.Add("IDLineaAlbaran", GetType(Integer))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("DescArticulo", GetType(String))
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("QInterna", GetType(Double))
        dt.Columns.Add("Precio", GetType(Double))
        dt.Columns.Add("Dto1", GetType(Double))
        dt.Columns.Add("Dto2", GetType(Double))
        dt.Columns.Add("Dto3", GetType(Double))
        dt.Columns.Add("UdValoracion", GetType(Double))
        dt.Columns.Add("Importe", GetType(Double))
        dt.Columns.Add("ImporteA", GetType(Double))
        dt.Columns.Add("ImporteB", GetType(Double))
        dt.Columns.Add("IDTipoIva", GetType(String))
        dt.Columns.Add("ImpIVA", GetType(Double))
        Return dt
    End Function

    ''' <summary>Whether the counter numbers documents of book B (tbMaestroContador.ContadorB).</summary>
    Private Shared Function ContadorB(ByVal IDContador As String) As Boolean
        Return NegocioGeneral.ContadorB(IDContador, Nothing)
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
