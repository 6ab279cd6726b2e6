' The item update screens of 004 Articulos (CIActPrecioEstandar, CIActPrecioEstandarClte,
' CIActPrecioEstandarProv, CIActPlazo, CIActualizarPrecioStd, CIEstadoArticulos): each one ticks lines
' in its grid, saves the ticks on the server (xTextCheck / xNumericCheck under a process id, with the
' value typed per line in CantidadMarca1) and runs one of these tasks over them.
Partial Public Class Articulo

    ''' <summary>What an update screen sends: its process id, the operation chosen and its value.</summary>
    Partial Public Class DatosArtCalculo
        ''' <summary>Process id of the ticks saved on the server (Grid.SaveServerChecks).</summary>
        Public IDProcess As String
        ''' <summary>Operation of the screen's enum (enumPrecioEstandar, enumPrecioClte, enumPrecioProv, enumPlazo).</summary>
        Public Operacion As Integer
        ''' <summary>Lead time update: purchase or manufacturing lead time.</summary>
        Public Tipo As enumacsTipoArticulo
        Public Porcentaje As Double
        Public Valor As Double
        ''' <summary>Ledger account the subcontracting lines get.</summary>
        Public Contable As String
    End Class

    ''' <summary>
    ''' The ticked lines of a process: IdEnlace (the key of the line in the screen's view) and
    ''' CantidadMarca1 (the value typed on the line). Text keys are kept in xTextCheck, numeric ones
    ''' in xNumericCheck.
    ''' </summary>
    <Task()> Public Shared Function LineasMarcadas(ByVal idProcess As String, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New GuidFilterItem("IdProcess", New Guid(idProcess)))
        Dim dt As DataTable = AdminData.GetData("xTextCheck", f)
        If dt.Rows.Count = 0 Then dt = AdminData.GetData("xNumericCheck", f)
        Return dt
    End Function

    ''' <summary>The row of a view with this key in its ID column; Nothing when there is none.</summary>
    Private Shared Function FilaVista(ByVal vista As String, ByVal campoClave As String, ByVal clave As Object) As DataRow
        Dim dt As DataTable = AdminData.GetData(vista, New FilterItem(campoClave, FilterOperator.Equal, clave))
        If dt.Rows.Count > 0 Then Return dt.Rows(0)
        Return Nothing
    End Function

    ''' <summary>The value raised (porcentaje &gt; 0) or cut (porcentaje &lt; 0) by a percentage.</summary>
    Private Shared Function AplicarPorcentaje(ByVal valor As Double, ByVal porcentaje As Double) As Double
        Return valor * (1 + porcentaje / 100)
    End Function

#Region " Precio estándar "

    ''' <summary>
    ''' Standard price of the ticked items: the price typed on each line (Nuevo_Precio; a line left
    ''' empty is skipped), or the current price raised (Incremento) or cut (Descuento) by Porcentaje.
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionDePrecios(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf LineasMarcadas, data.IDProcess, services)
        If marcas.Rows.Count = 0 Then Exit Sub
        Dim art As New Articulo
        Dim dtArticulos As DataTable = art.Filter(New InListFilterItem("IDArticulo", (From r As DataRow In marcas.Rows Select r("IdEnlace")).ToArray(), FilterType.String))
        For Each drArt As DataRow In dtArticulos.Rows
            Dim marca As DataRow = marcas.Select("IdEnlace = " & Quoted(drArt("IDArticulo")))(0)
            Dim precio As Double = Nz(drArt("PrecioEstandarA"), 0)
            Select Case CType(data.Operacion, enumPrecioEstandar)
                Case enumPrecioEstandar.Nuevo_Precio
                    If Nz(marca("CantidadMarca1"), 0) = 0 Then Continue For
                    precio = marca("CantidadMarca1")
                Case enumPrecioEstandar.Incremento
                    precio = AplicarPorcentaje(precio, data.Porcentaje)
                Case enumPrecioEstandar.Descuento
                    precio = AplicarPorcentaje(precio, -data.Porcentaje)
            End Select
            drArt("PrecioEstandarA") = precio
        Next
        art.Update(dtArticulos)
    End Sub

    ''' <summary>Items whose standard cost is set from their structure, and the date of the new cost.</summary>
    <Serializable()> Public Class DataActualizarPrecioEstandar
        Public Articulos As DataTable
        Public Fecha As Date
        Public Sub New()
        End Sub
        Public Sub New(ByVal articulos As DataTable, ByVal fecha As Date)
            Me.Articulos = articulos
            Me.Fecha = fecha
        End Sub
    End Class

    ''' <summary>
    ''' Standard cost of each item given: the cost of its structure (the standard prices of its
    ''' components times their quantities, tbArticuloEstructura); an item without components keeps
    ''' its price. The date is kept as the date of the standard price (FechaPrecioEstandar).
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPrecioEstandar(ByVal data As DataActualizarPrecioEstandar, ByVal services As ServiceProvider)
        If data.Articulos Is Nothing OrElse data.Articulos.Rows.Count = 0 Then Exit Sub
        Dim art As New Articulo
        For Each dr As DataRow In data.Articulos.Rows
            Dim dtArt As DataTable = art.SelOnPrimaryKey(dr("IDArticulo"))
            If dtArt.Rows.Count = 0 Then Continue For
            Dim dtComp() As DataRow = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", dr("IDArticulo"))).Select("IDComponente <> ''")
            If dtComp.Length > 0 Then
                Dim coste As Double = 0
                For Each comp As DataRow In dtComp
                    Dim dtC As DataTable = art.SelOnPrimaryKey(comp("IDComponente"))
                    If dtC.Rows.Count > 0 Then coste += Nz(dtC.Rows(0)("PrecioEstandarA"), 0) * Nz(comp("Cantidad"), 0)
                Next
                dtArt.Rows(0)("PrecioEstandarA") = coste
            End If
            dtArt.Rows(0)("FechaPrecioEstandar") = data.Fecha
            art.Update(dtArt)
        Next
    End Sub

#End Region

#Region " Precios de clientes y proveedores "

    ''' <summary>
    ''' Price lines of customers (tbArticuloClienteLinea, ticked by the key ID of
    ''' vFrmCIActualizarPrecioCliente): the price typed on the line (ValorAbs), the item's standard
    ''' price plus Valor per cent (Porcentaje_), the price raised or cut by Valor per cent, Valor as
    ''' the first, second or third discount, the item's last purchase price, or the last price the
    ''' customer was sold the item at (a line without such a purchase or sale keeps its price).
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionPreciosPorCliente(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf LineasMarcadas, data.IDProcess, services)
        Dim lineas As New ArticuloClienteLinea
        For Each marca As DataRow In marcas.Rows
            Dim v As DataRow = FilaVista("vFrmCIActualizarPrecioCliente", "ID", marca("IdEnlace"))
            If v Is Nothing Then Continue For
            Dim dt As DataTable = lineas.SelOnPrimaryKey(v("IDArticulo"), v("IDCliente"), v("QDesde"))
            If dt.Rows.Count = 0 Then Continue For
            Dim linea As DataRow = dt.Rows(0)
            Select Case CType(data.Operacion, enumPrecioClte)
                Case enumPrecioClte.ValorAbs
                    If Nz(marca("CantidadMarca1"), 0) = 0 Then Continue For
                    linea("Precio") = marca("CantidadMarca1")
                Case enumPrecioClte.Porcentaje_
                    Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(v("IDArticulo"))
                    If dtArt.Rows.Count > 0 Then linea("Precio") = AplicarPorcentaje(Nz(dtArt.Rows(0)("PrecioEstandarA"), 0), data.Valor)
                Case enumPrecioClte.Incremento
                    linea("Precio") = AplicarPorcentaje(Nz(linea("Precio"), 0), data.Valor)
                Case enumPrecioClte.Decremento
                    linea("Precio") = AplicarPorcentaje(Nz(linea("Precio"), 0), -data.Valor)
                Case enumPrecioClte.DescuentoTarifa
                    linea("Dto1") = data.Valor
                Case enumPrecioClte.DescuentoAdicional
                    linea("Dto2") = data.Valor
                Case enumPrecioClte.DescuentoGnrtc
                    linea("Dto3") = data.Valor
                Case enumPrecioClte.UltimaCompra
                    Dim ultima As DataTable = AdminData.GetData("tbAlbaranCompraLinea", New StringFilterItem("IDArticulo", v("IDArticulo")), "Precio", "IDLineaAlbaran DESC")
                    If ultima.Rows.Count = 0 Then Continue For
                    linea("Precio") = ultima.Rows(0)("Precio")
                Case enumPrecioClte.UltimaVenta
                    Dim albaranes As DataTable = AdminData.GetData("tbAlbaranVentaCabecera", New StringFilterItem("IDCliente", v("IDCliente")), "IDAlbaran")
                    If albaranes.Rows.Count = 0 Then Continue For
                    Dim f As New Filter
                    f.Add(New StringFilterItem("IDArticulo", v("IDArticulo")))
                    f.Add(New InListFilterItem("IDAlbaran", (From r As DataRow In albaranes.Rows Select r("IDAlbaran")).ToArray(), FilterType.Numeric))
                    Dim ultima As DataTable = AdminData.GetData("tbAlbaranVentaLinea", f, "Precio", "IDLineaAlbaran DESC")
                    If ultima.Rows.Count = 0 Then Continue For
                    linea("Precio") = ultima.Rows(0)("Precio")
            End Select
            lineas.Update(dt)
        Next
    End Sub

    ''' <summary>
    ''' Price lines of suppliers (tbArticuloProveedorLinea, ticked by the key ID of
    ''' vFrmCIActualizarPrecioProveedor): the price typed on the line (Manual), the price raised by
    ''' Valor per cent (Porcentaje), raised by Valor per cent on the price with the item's VAT and
    ''' brought back without it (PorcentajeIVA), raised and rounded to two decimals
    ''' (PorcentajeYRedondeo), Valor as the first, the second or all three discounts, or the net price
    ''' of the first discount (Formula1) or of the three (Formula3) taken into the price, the
    ''' discounts then being zero.
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionPreciosPorProveedor(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf LineasMarcadas, data.IDProcess, services)
        Dim lineas As New ArticuloProveedorLinea
        For Each marca As DataRow In marcas.Rows
            Dim v As DataRow = FilaVista("vFrmCIActualizarPrecioProveedor", "ID", marca("IdEnlace"))
            If v Is Nothing Then Continue For
            Dim dt As DataTable = lineas.SelOnPrimaryKey(v("IDArticulo"), v("IDProveedor"), v("QDesde"))
            If dt.Rows.Count = 0 Then Continue For
            Dim linea As DataRow = dt.Rows(0)
            Dim precio As Double = Nz(linea("Precio"), 0)
            Select Case CType(data.Operacion, enumPrecioProv)
                Case enumPrecioProv.Manual
                    If marca.IsNull("CantidadMarca1") Then Continue For
                    linea("Precio") = marca("CantidadMarca1")
                Case enumPrecioProv.Porcentaje
                    linea("Precio") = AplicarPorcentaje(precio, data.Valor)
                Case enumPrecioProv.PorcentajeIVA
                    Dim factorIva As Double = 1 + ProcessServer.ExecuteTask(Of String, Double)(AddressOf PorcentajeIVA, v("IDArticulo"), services) / 100
                    linea("Precio") = AplicarPorcentaje(precio * factorIva, data.Valor) / factorIva
                Case enumPrecioProv.PorcentajeYRedondeo
                    linea("Precio") = Math.Round(AplicarPorcentaje(precio, data.Valor), 2, MidpointRounding.AwayFromZero)
                Case enumPrecioProv.Descuento1
                    linea("Dto1") = data.Valor
                Case enumPrecioProv.Descuento2
                    linea("Dto2") = data.Valor
                Case enumPrecioProv.Descuento1y2y3
                    linea("Dto1") = data.Valor : linea("Dto2") = data.Valor : linea("Dto3") = data.Valor
                Case enumPrecioProv.Formula1
                    linea("Precio") = precio * (1 - Nz(linea("Dto1"), 0) / 100)
                    linea("Dto1") = 0
                Case enumPrecioProv.Formula3
                    linea("Precio") = precio * (1 - Nz(linea("Dto1"), 0) / 100) * (1 - Nz(linea("Dto2"), 0) / 100) * (1 - Nz(linea("Dto3"), 0) / 100)
                    linea("Dto1") = 0 : linea("Dto2") = 0 : linea("Dto3") = 0
            End Select
            lineas.Update(dt)
        Next
    End Sub

    ''' <summary>VAT percentage of the item's VAT type (tbMaestroTipoIva.Factor); 0 when it has none.</summary>
    <Task()> Public Shared Function PorcentajeIVA(ByVal idArticulo As String, ByVal services As ServiceProvider) As Double
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(idArticulo)
        If dtArt.Rows.Count = 0 OrElse Length(dtArt.Rows(0)("IDTipoIva")) = 0 Then Return 0
        Dim dtIva As DataTable = New TipoIva().SelOnPrimaryKey(dtArt.Rows(0)("IDTipoIva"))
        If dtIva.Rows.Count = 0 Then Return 0
        Return Nz(dtIva.Rows(0)("Factor"), 0)
    End Function

#End Region

#Region " Plazos "

    ''' <summary>
    ''' Lead time of the ticked items, purchase (PlazoCompra, Tipo Compra) or manufacturing
    ''' (PlazoFabricacion, Tipo Fabricación): the days typed on each line (Normal; a line left at 0
    ''' is skipped), the days given for every line (DiasCompra), the manufacturing days of the item's
    ''' minimum lot at its daily capacity (DiasFabrica, CalcularPlazoFabrica), or the purchase days
    ''' plus the item's quality inspection days (DiasCalidad).
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionDePlazo(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf LineasMarcadas, data.IDProcess, services)
        If marcas.Rows.Count = 0 Then Exit Sub
        Dim campo As String = IIf(data.Tipo = enumacsTipoArticulo.acsCompra, "PlazoCompra", "PlazoFabricacion")
        Dim art As New Articulo
        Dim dtArticulos As DataTable = art.Filter(New InListFilterItem("IDArticulo", (From r As DataRow In marcas.Rows Select r("IdEnlace")).ToArray(), FilterType.String))
        For Each drArt As DataRow In dtArticulos.Rows
            Dim marca As DataRow = marcas.Select("IdEnlace = " & Quoted(drArt("IDArticulo")))(0)
            Select Case CType(data.Operacion, enumPlazo)
                Case enumPlazo.Normal
                    If Nz(marca("CantidadMarca1"), 0) = 0 Then Continue For
                    drArt(campo) = marca("CantidadMarca1")
                Case enumPlazo.DiasCompra
                    drArt(campo) = data.plazo
                Case enumPlazo.DiasFabrica
                    Dim calculo As New DatosArtCalculo
                    calculo.IDArticulo = drArt("IDArticulo")
                    calculo.plazo = Nz(drArt("PlazoFabricacion"), 0)
                    calculo.LoteMRP = Nz(drArt("AplicarLoteMRP"), False)
                    calculo.Lote = Nz(drArt("LoteMinimo"), 0)
                    calculo.Capacidad = Nz(drArt("CapacidadDiaria"), 0)
                    calculo.QFabricar = calculo.Lote
                    drArt("PlazoFabricacion") = ProcessServer.ExecuteTask(Of DatosArtCalculo, Double)(AddressOf CalcularPlazoFabrica, calculo, services)
                Case enumPlazo.DiasCalidad
                    drArt(campo) = Nz(drArt(campo), 0) + Nz(drArt("DiasCalidad"), 0)
            End Select
        Next
        art.Update(dtArticulos)
    End Sub

#End Region

#Region " Estado "

    ''' <summary>The items whose state changes, and the new state (tbMaestroArticuloEstado).</summary>
    <Serializable()> Public Class DatosArticuloEstado
        Public Articulos As List(Of String)
        Public IDEstado As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal articulos As List(Of String), ByVal idEstado As String)
            Me.Articulos = articulos
            Me.IDEstado = idEstado
        End Sub
    End Class

    ''' <summary>Sets the state of every item of the list; True when some item changed.</summary>
    <Task()> Public Shared Function ModificarArticuloEstado(ByVal data As DatosArticuloEstado, ByVal services As ServiceProvider) As Boolean
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then Return False
        If New ArticuloEstado().SelOnPrimaryKey(data.IDEstado).Rows.Count = 0 Then
            ApplicationService.GenerateError("El Estado | no existe.", Quoted(data.IDEstado))
        End If
        Dim art As New Articulo
        Dim dt As DataTable = art.Filter(New InListFilterItem("IDArticulo", data.Articulos.Cast(Of Object).ToArray(), FilterType.String))
        For Each dr As DataRow In dt.Rows
            dr("IDEstado") = data.IDEstado
        Next
        art.Update(dt)
        Return dt.Rows.Count > 0
    End Function

#End Region

End Class
