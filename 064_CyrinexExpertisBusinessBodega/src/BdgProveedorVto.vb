''' <summary>How 005's BdgFacturacion prices a payment term's kilos (tbBdgVendimiaVto.TipoCalculo): the harvest's tariff of each grape type, a price per kilo typed for red (T) and white (B), or a tariff chosen for each.</summary>
Public Enum BdgTipoCalculo
    TarifaPredeterminada = 0
    PrecioKilo = 1
    TarifaEspecifica = 2
End Enum

''' <summary>How the growers' invoices break down (parameter BDGDESGFRA): a line per grape type at the term's price, or the harvest's grape price and, apart, the rappel over it.</summary>
Public Enum enumBdgTipoCalculoVtos
    Importe = 0
    Importe_y_Rappel = 1
End Enum

''' <summary>The kilos priced of each intake in a payment term (tbBdgEntradaVto), per supplier and grape type; the invoice line that invoiced them.</summary>
Public Class BdgEntradaVto
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVto")
    End Sub
End Class

''' <summary>The share (Porcentaje) of a supplier's kilos of a grape type invoiced to another supplier (tbBdgFraDesglose, 005's frmFraDesglose).</summary>
Public Class BdgFraDesglose
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFraDesglose")
    End Sub
End Class

''' <summary>
''' What each supplier is paid in a harvest's payment term (tbBdgProveedorVto: a row per term, supplier and
''' grape type, its kilos, price and amount, and its invoice). A split row (005's frmDesgloseVto) names
''' in IDProveedorGrupo the supplier whose kilos it takes; its amount is its kilos at its price.
''' </summary>
Public Class BdgProveedorVto
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgProveedorVto")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf CalcularImporte)
    End Sub

    ''' <summary>A row takes the harvest and date of its term and its amount from its kilos and price.</summary>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("Vendimia")) = 0 OrElse Length(data("Fecha")) = 0 Then
            Dim dtVto As DataTable = New BdgVendimiaVto().SelOnPrimaryKey(data("IDVendimiaVto"))
            If dtVto.Rows.Count > 0 Then
                data("Vendimia") = dtVto.Rows(0)("Vendimia")
                data("Fecha") = dtVto.Rows(0)("Fecha")
            End If
        End If
        data("ImporteFra") = Nz(data("KilosFra"), 0) * Nz(data("PrecioFra"), 0)
    End Sub

#Region " CalcularVencimientos "

    ''' <summary>The harvest and term to calculate, how (BdgTipoCalculo) with the prices or tariffs of red (T) and white (B) grapes, the supplier (Nothing: all) and the invoices' breakdown.</summary>
    <Serializable()> Public Class StCalcularVencimientos
        Public Vendimia As Integer
        Public TipoCalculo As BdgTipoCalculo
        Public IDVendimiaVto As Integer
        Public PrecioKiloT As Double
        Public PrecioKiloB As Double
        Public IDTarifaT As String
        Public IDTarifaB As String
        Public IDProveedor As String
        Public TipoCalculoVtos As enumBdgTipoCalculoVtos

        Public Sub New(ByVal Vendimia As Integer, ByVal TipoCalculo As BdgTipoCalculo, ByVal IDVendimiaVto As Object, ByVal PrecioKiloT As Object, ByVal PrecioKiloB As Object, _
                       ByVal IDTarifaT As String, ByVal IDTarifaB As String, ByVal IDProveedor As String, ByVal TipoCalculoVtos As Object)
            Me.Vendimia = Vendimia
            Me.TipoCalculo = TipoCalculo
            Me.IDVendimiaVto = CInt(Nz(IDVendimiaVto, 0))
            Me.PrecioKiloT = CDbl(Nz(PrecioKiloT, 0))
            Me.PrecioKiloB = CDbl(Nz(PrecioKiloB, 0))
            Me.IDTarifaT = IDTarifaT & String.Empty
            Me.IDTarifaB = IDTarifaB & String.Empty
            Me.IDProveedor = IDProveedor & String.Empty
            Me.TipoCalculoVtos = CInt(Nz(TipoCalculoVtos, 0))
        End Sub
    End Class

    ''' <summary>
    ''' Prices the kilos each supplier delivered in the harvest's intakes (vBdgFacturacionEntrada) for the
    ''' term: at the price per kilo of their grape type, or by the tariff of their type (the one chosen, or
    ''' the harvest's; a harvest without tariff, its grape price). The shares of tbBdgFraDesglose go to
    ''' their suppliers. The term's rows not invoiced are made again (a row per intake, tbBdgEntradaVto,
    ''' and per supplier and type, tbBdgProveedorVto, the split rows kept); an invoiced supplier and type
    ''' keeps its rows. The term keeps how it was calculated.
    ''' </summary>
    <Task()> Public Shared Sub CalcularVencimientos(ByVal data As StCalcularVencimientos, ByVal services As ServiceProvider)
        Dim dtVto As DataTable = New BdgVendimiaVto().SelOnPrimaryKey(data.IDVendimiaVto)
        If dtVto.Rows.Count = 0 Then ApplicationService.GenerateError("Seleccione un vencimiento.")
        Dim drVto As DataRow = dtVto.Rows(0)
        Dim drVendimia As DataRow = New BdgVendimia().SelOnPrimaryKey(data.Vendimia).Rows(0)

        Dim oPV As New BdgProveedorVto
        Dim fVto As New Filter
        fVto.Add(New NumberFilterItem("IDVendimiaVto", data.IDVendimiaVto))
        If Length(data.IDProveedor) > 0 Then fVto.Add(New StringFilterItem("IDProveedor", data.IDProveedor))
        Dim dtPV As DataTable = oPV.Filter(fVto)
        Dim facturados As New List(Of String)
        For Each dr As DataRow In dtPV.Select("IDFactura IS NOT NULL")
            facturados.Add(dr("IDProveedor") & "|" & dr("TipoVariedad"))
        Next
        Dim grupos As New List(Of String)
        For Each dr As DataRow In dtPV.Select("IDProveedorGrupo IS NOT NULL")
            grupos.Add(dr("IDProveedorGrupo") & "|" & dr("TipoVariedad"))
        Next
        Dim oEV As New BdgEntradaVto
        Dim dtEV As DataTable = oEV.Filter(fVto)
        For Each dr As DataRow In dtEV.Rows
            If Not facturados.Contains(dr("IDProveedor") & "|" & dr("TipoVariedad")) Then dr.Delete()
        Next
        For Each dr As DataRow In dtPV.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("IDProveedorGrupo")) = 0 AndAlso Not facturados.Contains(dr("IDProveedor") & "|" & dr("TipoVariedad")) Then dr.Delete()
        Next

        Dim fEnt As New Filter
        fEnt.Add(New NumberFilterItem("Vendimia", data.Vendimia))
        If Length(data.IDProveedor) > 0 Then fEnt.Add(New StringFilterItem("IDProveedor", data.IDProveedor))
        Dim dtEnt As DataTable = New DataEngine().Filter("vBdgFacturacionEntrada", fEnt, , "IDEntrada")
        Dim dtDesglose As DataTable = New BdgFraDesglose().Filter()
        Dim lineas As New Dictionary(Of String, DataRow)
        For Each drEnt As DataRow In dtEnt.Rows
            If Length(drEnt("IDProveedor")) = 0 Then Continue For
            Dim tipo As Integer = CInt(Nz(drEnt("TipoVariedad"), 0))
            Dim kilos As Double = CDbl(Nz(drEnt("Kilos"), 0))
            Dim precio As Double = PrecioKilo(data, drVendimia, tipo, drEnt)
            Dim repartos As New List(Of KeyValuePair(Of String, Double))
            Dim resto As Double = 100
            For Each drD As DataRow In dtDesglose.Select("IDProveedor = '" & CStr(drEnt("IDProveedor")).Replace("'", "''") & "' AND TipoVariedad = " & tipo)
                repartos.Add(New KeyValuePair(Of String, Double)(drD("IDProveedorFra"), CDbl(Nz(drD("Porcentaje"), 0))))
                resto -= CDbl(Nz(drD("Porcentaje"), 0))
            Next
            repartos.Add(New KeyValuePair(Of String, Double)(drEnt("IDProveedor"), resto))
            For Each reparto As KeyValuePair(Of String, Double) In repartos
                If reparto.Value = 0 OrElse facturados.Contains(reparto.Key & "|" & tipo) Then Continue For
                Dim clave As String = drEnt("IDEntrada") & "|" & reparto.Key & "|" & tipo
                Dim drEV As DataRow = Nothing
                If Not lineas.TryGetValue(clave, drEV) Then
                    drEV = dtEV.NewRow
                    drEV("IDVendimiaVto") = data.IDVendimiaVto
                    drEV("IDEntrada") = drEnt("IDEntrada")
                    drEV("IDProveedor") = reparto.Key
                    drEV("TipoVariedad") = tipo
                    drEV("Kilos") = 0
                    drEV("Importe") = 0
                    drEV("Precio") = precio
                    dtEV.Rows.Add(drEV)
                    lineas(clave) = drEV
                End If
                drEV("Kilos") = drEV("Kilos") + kilos * reparto.Value / 100
                drEV("Importe") = drEV("Importe") + kilos * reparto.Value / 100 * precio
            Next
        Next

        Dim proveedores As New Dictionary(Of String, DataRow)
        For Each drEV As DataRow In lineas.Values
            Dim clave As String = drEV("IDProveedor") & "|" & drEV("TipoVariedad")
            Dim drPV As DataRow = Nothing
            If Not proveedores.TryGetValue(clave, drPV) Then
                drPV = dtPV.NewRow
                drPV("IDVendimiaVto") = data.IDVendimiaVto
                drPV("IDProveedor") = drEV("IDProveedor")
                drPV("TipoVariedad") = drEV("TipoVariedad")
                drPV("Vendimia") = data.Vendimia
                drPV("Fecha") = drVto("Fecha")
                drPV("KilosFra") = 0
                drPV("ImporteFra") = 0
                drPV("Desglosado") = grupos.Contains(clave)
                dtPV.Rows.Add(drPV)
                proveedores(clave) = drPV
            End If
            drPV("KilosFra") = drPV("KilosFra") + drEV("Kilos")
            drPV("ImporteFra") = drPV("ImporteFra") + drEV("Importe")
        Next
        For Each drPV As DataRow In proveedores.Values
            drPV("PrecioFra") = IIf(drPV("KilosFra") <> 0, drPV("ImporteFra") / drPV("KilosFra"), 0)
        Next

        drVto("TipoCalculo") = CInt(data.TipoCalculo)
        drVto("PrecioKiloT") = data.PrecioKiloT
        drVto("PrecioKiloB") = data.PrecioKiloB
        drVto("IDTarifaT") = IIf(Length(data.IDTarifaT) > 0, data.IDTarifaT, DBNull.Value)
        drVto("IDTarifaB") = IIf(Length(data.IDTarifaB) > 0, data.IDTarifaB, DBNull.Value)

        AdminData.BeginTx()
        Try
            BusinessHelper.UpdateTable(GetType(BdgEntradaVto).Name, dtEV)
            BusinessHelper.UpdateTable(GetType(BdgProveedorVto).Name, dtPV)
            BusinessHelper.UpdateTable(GetType(BdgVendimiaVto).Name, dtVto)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
    End Sub

    ''' <summary>The price per kilo of an intake's grapes of this type as the term is calculated.</summary>
    Private Shared Function PrecioKilo(ByVal data As StCalcularVencimientos, ByVal drVendimia As DataRow, ByVal tipo As Integer, ByVal drEnt As DataRow) As Double
        Dim blanca As Boolean = (tipo = BdgTipoVariedad.Blanca)
        Select Case data.TipoCalculo
            Case BdgTipoCalculo.PrecioKilo
                Return IIf(blanca, data.PrecioKiloB, data.PrecioKiloT)
            Case BdgTipoCalculo.TarifaEspecifica
                Return BdgTarifa.PrecioTarifa(IIf(blanca, data.IDTarifaB, data.IDTarifaT), drEnt("IDEntrada"), drEnt("Grado"))
            Case Else
                Dim strTarifa As String = IIf(blanca, drVendimia("IDTarifaB"), drVendimia("IDTarifaT")) & String.Empty
                If Length(strTarifa) > 0 Then Return BdgTarifa.PrecioTarifa(strTarifa, drEnt("IDEntrada"), drEnt("Grado"))
                Return CDbl(Nz(IIf(blanca, drVendimia("PrecioUvaB"), drVendimia("PrecioUvaT")), 0))
        End Select
    End Function

#End Region

#Region " CrearFacturas "

    ''' <summary>The rows to invoice (tbBdgProveedorVto's), the invoices' breakdown, their counter and whether the intakes take the price as their cost per kilo.</summary>
    <Serializable()> Public Class StCrearFacturas
        Public Vencimientos As DataTable
        Public TipoCalculoVtos As enumBdgTipoCalculoVtos
        Public IDContador As String
        Public ActualizarCosteKg As Boolean

        Public Sub New(ByVal Vencimientos As DataTable, ByVal TipoCalculoVtos As Object, ByVal IDContador As String, ByVal ActualizarCosteKg As Boolean)
            Me.Vencimientos = Vencimientos
            Me.TipoCalculoVtos = CInt(Nz(TipoCalculoVtos, 0))
            Me.IDContador = IDContador
            Me.ActualizarCosteKg = ActualizarCosteKg
        End Sub
    End Class

    ''' <summary>
    ''' A purchase invoice for each supplier of the rows in a term, numbered by the counter: a line per grape
    ''' type with the harvest's grape item (its VAT type's), its kilos (a split supplier's less those of its
    ''' split rows) at the row's price, or, broken down with the rappel, at the harvest's grape price and a
    ''' rappel line with the rest; one payment of its total due on the term's date. The rows, their intakes'
    ''' priced kilos and billing lines take the invoice, and the term is invoiced. Priced by the harvest's
    ''' tariff with the rappel apart, the intakes whose cost per kilo was not calculated may take the price
    ''' as their cost. Each invoice is saved in its own transaction.
    ''' </summary>
    <Task()> Public Shared Sub CrearFacturas(ByVal data As StCrearFacturas, ByVal services As ServiceProvider)
        If data.Vencimientos Is Nothing Then Exit Sub
        Dim facturas As New Dictionary(Of String, List(Of DataRow))
        For Each dr As DataRow In data.Vencimientos.Rows
            If Length(dr("IDFactura")) > 0 Then Continue For
            Dim clave As String = dr("IDVendimiaVto") & "|" & dr("IDProveedor")
            If Not facturas.ContainsKey(clave) Then facturas(clave) = New List(Of DataRow)
            facturas(clave).Add(dr)
        Next
        For Each filas As List(Of DataRow) In facturas.Values
            AdminData.BeginTx()
            Try
                CrearFactura(data, filas, services)
                AdminData.CommitTx(True)
            Catch
                AdminData.RollBackTx(True)
                Throw
            End Try
        Next
    End Sub

    Private Shared Sub CrearFactura(ByVal data As StCrearFacturas, ByVal filas As List(Of DataRow), ByVal services As ServiceProvider)
        Dim drVto As DataRow = New BdgVendimiaVto().SelOnPrimaryKey(filas(0)("IDVendimiaVto")).Rows(0)
        Dim drVendimia As DataRow = New BdgVendimia().SelOnPrimaryKey(drVto("Vendimia")).Rows(0)
        Dim strProveedor As String = filas(0)("IDProveedor")
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(strProveedor)
        If dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(strProveedor))
        Dim conRappel As Boolean = (data.TipoCalculoVtos = enumBdgTipoCalculoVtos.Importe_y_Rappel)

        Dim dtCab As DataTable = New FacturaCompraCabecera().AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDFactura") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(FacturaCompraCabecera).Name, "NFactura", IIf(Length(data.IDContador) > 0, data.IDContador, Nothing))
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para la factura de compra.")
        drCab("NFactura") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaFactura") = Today
        drCab("FechaParaDeclaracion") = Today
        drCab("IDProveedor") = strProveedor
        drCab("IDMoneda") = dtProv.Rows(0)("IDMoneda")
        drCab("CambioA") = 1
        drCab("CambioB") = 1
        drCab("Estado") = 0
        drCab("SuFactura") = drCab("NFactura")
        drCab("SuFechaFactura") = Today
        drCab("BaseImponible") = 0
        drCab("ImpIVA") = 0
        drCab("ImpTotal") = 0
        dtCab.Rows.Add(drCab)

        Dim dtLin As DataTable = New FacturaCompraLinea().AddNew()
        Dim dtPV As DataTable = New BdgProveedorVto().AddNew()
        Dim oEV As New BdgEntradaVto
        Dim dtEV As DataTable = Nothing
        For Each fila As DataRow In filas
            Dim tipo As Integer = fila("TipoVariedad")
            Dim blanca As Boolean = (tipo = BdgTipoVariedad.Blanca)
            Dim fPV As New Filter
            fPV.Add(New NumberFilterItem("IDVendimiaVto", fila("IDVendimiaVto")))
            fPV.Add(New StringFilterItem("IDProveedor", strProveedor))
            fPV.Add(New NumberFilterItem("TipoVariedad", tipo))
            Dim drPV As DataRow = New BdgProveedorVto().Filter(fPV).Rows(0)
            Dim kilos As Double = Nz(drPV("KilosFra"), 0)
            If Nz(drPV("Desglosado"), False) Then
                Dim fGrupo As New Filter
                fGrupo.Add(New NumberFilterItem("IDVendimiaVto", fila("IDVendimiaVto")))
                fGrupo.Add(New StringFilterItem("IDProveedorGrupo", strProveedor))
                fGrupo.Add(New NumberFilterItem("TipoVariedad", tipo))
                For Each drG As DataRow In New BdgProveedorVto().Filter(fGrupo).Rows
                    kilos -= Nz(drG("KilosFra"), 0)
                Next
            End If
            Dim precio As Double = Nz(drPV("PrecioFra"), 0)
            Dim strArticulo As String = IIf(blanca, drVendimia("IDArticuloB"), drVendimia("IDArticuloT")) & String.Empty
            If Length(strArticulo) = 0 Then ApplicationService.GenerateError("La vendimia | no tiene artículo de uva |.", drVendimia("Vendimia"), IIf(blanca, "blanca", "tinta"))
            Dim drLinea As DataRow
            If conRappel Then
                Dim precioUva As Double = Nz(IIf(blanca, drVendimia("PrecioUvaB"), drVendimia("PrecioUvaT")), 0)
                drLinea = NuevaLinea(dtLin, drCab, strArticulo, Nothing, kilos, precioUva)
                If precio <> precioUva Then NuevaLinea(dtLin, drCab, strArticulo, "Rappel", kilos, precio - precioUva)
            Else
                drLinea = NuevaLinea(dtLin, drCab, strArticulo, Nothing, kilos, precio)
            End If
            drPV("IDFactura") = drCab("IDFactura")
            dtPV.ImportRow(drPV)

            ' The intakes' priced kilos and billing lines of the supplier and type take the invoice's line.
            Dim fEV As New Filter
            fEV.Add(New NumberFilterItem("IDVendimiaVto", fila("IDVendimiaVto")))
            fEV.Add(New StringFilterItem("IDProveedor", strProveedor))
            fEV.Add(New NumberFilterItem("TipoVariedad", tipo))
            Dim dtEVP As DataTable = oEV.Filter(fEV)
            Dim dtEF As DataTable = Nothing
            For Each drEV As DataRow In dtEVP.Rows
                drEV("IDLineaFactura") = drLinea("IDLineaFactura")
                Dim fEF As New Filter
                fEF.Add(New NumberFilterItem("IDEntrada", drEV("IDEntrada")))
                fEF.Add(New StringFilterItem("IDProveedor", strProveedor))
                fEF.Add(New NumberFilterItem("TipoVariedad", tipo))
                fEF.Add(New IsNullFilterItem("IDLineaFactura"))
                Dim dtF As DataTable = New BdgEntradaFacturacion().Filter(fEF)
                For Each drF As DataRow In dtF.Rows
                    drF("IDLineaFactura") = drLinea("IDLineaFactura")
                Next
                If dtEF Is Nothing Then dtEF = dtF.Clone
                For Each drF As DataRow In dtF.Rows
                    dtEF.ImportRow(drF)
                Next
                If data.ActualizarCosteKg AndAlso conRappel AndAlso CInt(Nz(drVto("TipoCalculo"), 0)) = BdgTipoCalculo.TarifaPredeterminada Then
                    Dim dtE As DataTable = New BdgEntrada().SelOnPrimaryKey(drEV("IDEntrada"))
                    If dtE.Rows.Count > 0 AndAlso Not Nz(dtE.Rows(0)("CosteKgUvaCalculada"), False) Then
                        dtE.Rows(0)("CosteKgUva") = drEV("Precio")
                        BusinessHelper.UpdateTable(GetType(BdgEntrada).Name, dtE)
                    End If
                End If
            Next
            If dtEV Is Nothing Then dtEV = dtEVP.Clone
            For Each drEV As DataRow In dtEVP.Rows
                dtEV.ImportRow(drEV)
            Next
            If Not dtEF Is Nothing Then BusinessHelper.UpdateTable(GetType(BdgEntradaFacturacion).Name, dtEF)
        Next

        ' One payment of the invoice's total, due on the term's date.
        Dim dtPago As DataTable = New Pago().AddNew()
        Dim drPago As DataRow = dtPago.NewRow
        drPago("IDPago") = AdminData.GetAutoNumeric
        drPago("IDFactura") = drCab("IDFactura")
        drPago("NFactura") = drCab("NFactura")
        drPago("IDProveedor") = strProveedor
        drPago("IDMoneda") = drCab("IDMoneda")
        drPago("CambioA") = 1
        drPago("CambioB") = 1
        drPago("FechaVencimiento") = drVto("Fecha")
        drPago("ImpVencimiento") = drCab("ImpTotal")
        drPago("ImpVencimientoA") = drCab("ImpTotal")
        drPago("ImpVencimientoB") = drCab("ImpTotal")
        drPago("Situacion") = 0
        dtPago.Rows.Add(drPago)

        drVto("Facturado") = True
        BusinessHelper.UpdateTable(GetType(FacturaCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(FacturaCompraLinea).Name, dtLin)
        BusinessHelper.UpdateTable(GetType(Pago).Name, dtPago)
        BusinessHelper.UpdateTable(GetType(BdgProveedorVto).Name, dtPV)
        If Not dtEV Is Nothing Then BusinessHelper.UpdateTable(GetType(BdgEntradaVto).Name, dtEV)
        BusinessHelper.UpdateTable(GetType(BdgVendimiaVto).Name, drVto.Table)
    End Sub

    ''' <summary>An invoice line of the grape item (its description, or the text given before it), its VAT that of the item's type; the invoice's totals take it.</summary>
    Private Shared Function NuevaLinea(ByVal dtLin As DataTable, ByVal drCab As DataRow, ByVal strArticulo As String, ByVal texto As String, ByVal kilos As Double, ByVal precio As Double) As DataRow
        Dim drLin As DataRow = dtLin.NewRow
        drLin("IDLineaFactura") = AdminData.GetAutoNumeric
        drLin("IDFactura") = drCab("IDFactura")
        drLin("IDArticulo") = strArticulo
        Dim factorIva As Double = 0
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(strArticulo)
        If dtArt.Rows.Count > 0 Then
            drLin("DescArticulo") = IIf(Length(texto) > 0, texto & " ", String.Empty) & dtArt.Rows(0)("DescArticulo")
            If Length(dtArt.Rows(0)("IDTipoIva")) > 0 Then
                drLin("IDTipoIva") = dtArt.Rows(0)("IDTipoIva")
                Dim dtIva As DataTable = New TipoIva().SelOnPrimaryKey(dtArt.Rows(0)("IDTipoIva"))
                If dtIva.Rows.Count > 0 Then factorIva = Nz(dtIva.Rows(0)("Factor"), 0)
            End If
        End If
        drLin("Cantidad") = kilos
        drLin("Precio") = precio
        drLin("UdValoracion") = 1
        drLin("Importe") = kilos * precio
        drLin("ImporteA") = drLin("Importe")
        drLin("ImporteB") = drLin("Importe")
        drLin("ImpIVA") = drLin("Importe") * factorIva / 100
        dtLin.Rows.Add(drLin)
        drCab("BaseImponible") = drCab("BaseImponible") + drLin("Importe")
        drCab("ImpIVA") = drCab("ImpIVA") + drLin("ImpIVA")
        drCab("ImpTotal") = drCab("BaseImponible") + drCab("ImpIVA")
        Return drLin
    End Function

#End Region

End Class
