Partial Public Class OFControl

    ''' <summary>
    ''' What the complete order report (045 MntCtlProdOFCompleta) posts for one order: its date,
    ''' operator and consumption movement type; the good (and second unit), rejected and doubtful
    ''' pieces with the detail lines of the rejection and doubtful dialogs (tbOFControlRechazo /
    ''' tbOFControlDudosa rows); the lots or serial numbers of the finished article (DesglosePT);
    ''' the order's material lines (IDOrdenEstructura, IDComponente, IDAlmacen, QDescontar,
    ''' QDescontar2, NoDescontar, and Desglose: the XML of the StockData() of their lot or serial
    ''' breakdown).
    ''' </summary>
    <Serializable()> Public Class DataActualizarOFCompleta
        Public IDOrden As Integer
        Public Fecha As Date
        Public IDOperario As String
        Public IDTipoMovimiento As Integer = enumTipoMovimiento.Consumo_LoteFabricacion
        Public QBuena As Double
        Public QBuena2 As System.Nullable(Of Double)
        Public QRechazada As Double
        Public QDudosa As Double
        Public Rechazos As DataTable
        Public Dudosas As DataTable
        Public DesglosePT As StockData()
        Public Materiales As DataTable
    End Class

    <Serializable()> Public Class ResultadoOFCompleta
        Public IDOFControl As Integer
        Public Movimientos As StockUpdateData()
    End Class

    ''' <summary>
    ''' Posts a complete order report: a report (tbOFControl, ControlOFCompleta on) of the order's last
    ''' operation under production control (else its last operation; an order without route is
    ''' refused) with the pieces, date and operator given; the finished article enters the order's
    ''' warehouse (its lots or serials when given, else the order's lot) as the order's output, or
    ''' leaves it when the good quantity is negative; each material line to discount (not
    ''' NoDescontar) with a quantity leaves its warehouse with the movement type given (by its lots or
    ''' serials, else whole), or comes back when the quantity is negative, and its QConsumida follows;
    ''' each movement is kept as a line of the report (tbOFControlEstructura); the rejection and
    ''' doubtful lines are kept with the report. The order adds the pieces (QFabricada, QRechazada,
    ''' QDudosa), takes the report's date as its real start when it had none, and is made
    ''' (OFFabricada) once QFabricada reaches QFabricar. A movement that fails raises its reason and
    ''' nothing stays. Returns the report's id and the movements' results.
    ''' </summary>
    <Task()> Public Shared Function ActualizarOFCompleta(ByVal data As DataActualizarOFCompleta, ByVal services As ServiceProvider) As ResultadoOFCompleta
        Dim resultado As New ResultadoOFCompleta
        Dim movimientos As New List(Of StockUpdateData)

        Dim dtOrden As DataTable = New OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)
        If dtOrden.Rows.Count = 0 Then ApplicationService.GenerateError("La Orden de Fabricación {0} no existe.", Quoted(data.IDOrden))
        Dim orden As DataRow = dtOrden.Rows(0)

        Dim dtRuta As DataTable = New OrdenRuta().Filter(New NumberFilterItem("IDOrden", data.IDOrden), "Secuencia DESC")
        If dtRuta.Rows.Count = 0 Then ApplicationService.GenerateError("Compruebe que la Orden de Fabricación | tiene alguna Ruta asociada.", Quoted(orden("NOrden")))
        Dim operacion As DataRow = dtRuta.Rows(0)
        For Each op As DataRow In dtRuta.Rows
            If CBool(Nz(op("ControlProduccion"), False)) Then
                operacion = op
                Exit For
            End If
        Next

        AdminData.BeginTx()
        Dim ctl As New OFControl
        Dim dtCtl As DataTable = ctl.AddNewForm()
        Dim parte As DataRow = dtCtl.Rows(0)
        parte("IDOrden") = data.IDOrden
        parte("NOrden") = orden("NOrden")
        parte("IDArticulo") = orden("IDArticulo")
        parte("IDOrdenRuta") = operacion("IDOrdenRuta")
        parte("Secuencia") = operacion("Secuencia")
        parte("IDCentro") = operacion("IDCentro")
        parte("IDOperacion") = operacion("IDOperacion")
        If Length(data.IDOperario) > 0 Then parte("IDOperario") = data.IDOperario
        parte("FechaInicio") = data.Fecha
        parte("FechaFin") = data.Fecha
        parte("QBuena") = data.QBuena
        parte("QBuenaUDProduccion") = data.QBuena
        If data.QBuena2.HasValue Then parte("QBuena2") = data.QBuena2.Value
        parte("QRechazada") = data.QRechazada
        parte("QRechazadaUDProduccion") = data.QRechazada
        parte("QDudosa") = data.QDudosa
        parte("QDudosaUDProduccion") = data.QDudosa
        parte("ControlOFCompleta") = True
        BusinessHelper.UpdateTable(dtCtl)
        resultado.IDOFControl = parte("IDOFControl")

        Dim dtEstCtl As DataTable = New OFControlEstructura().Filter(New NumberFilterItem("IDOFControl", resultado.IDOFControl))
        Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)

        ' Materials
        If Not data.Materiales Is Nothing Then
            Dim ser As New Xml.Serialization.XmlSerializer(GetType(StockData()))
            Dim oe As New OrdenEstructura
            For Each mat As DataRow In data.Materiales.Rows
                If mat.RowState = DataRowState.Deleted Then Continue For
                If data.Materiales.Columns.Contains("NoDescontar") AndAlso CBool(Nz(mat("NoDescontar"), False)) Then Continue For
                Dim q As Double = Nz(mat("QDescontar"), 0)
                If q = 0 Then Continue For
                Dim salidas() As StockData = Nothing
                If data.Materiales.Columns.Contains("Desglose") AndAlso Length(mat("Desglose")) > 0 Then
                    Using sr As New IO.StringReader(CStr(mat("Desglose")))
                        salidas = CType(ser.Deserialize(sr), StockData())
                    End Using
                End If
                If salidas Is Nothing OrElse salidas.Length = 0 Then
                    Dim s As New StockData(mat("IDComponente") & String.Empty, mat("IDAlmacen") & String.Empty, Math.Abs(q), 0, 0, data.Fecha, data.IDTipoMovimiento)
                    If data.Materiales.Columns.Contains("QDescontar2") AndAlso Nz(mat("QDescontar2"), 0) <> 0 Then s.Cantidad2 = Math.Abs(CDbl(mat("QDescontar2")))
                    salidas = New StockData() {s}
                End If
                Dim movido As Double = 0
                For Each s As StockData In salidas
                    s.FechaDocumento = data.Fecha
                    s.TipoMovimiento = data.IDTipoMovimiento
                    s.Documento = orden("NOrden") & String.Empty
                    s.IDDocumento = data.IDOrden
                    If Length(s.Almacen) = 0 Then s.Almacen = mat("IDAlmacen") & String.Empty
                    Dim r As StockUpdateData = Mover(numero, s, q > 0, services)
                    movimientos.Add(r)
                    If r.Estado <> EstadoStock.Actualizado Then Continue For
                    ' An exit is kept as a negative quantity of the report's line.
                    NuevaLineaControl(dtEstCtl, resultado.IDOFControl, mat("IDOrdenEstructura"), s, -Math.Sign(q), numero, r)
                    movido += Math.Sign(q) * s.Cantidad
                Next
                If movido <> 0 AndAlso Length(mat("IDOrdenEstructura")) > 0 Then
                    Dim dtEst As DataTable = oe.SelOnPrimaryKey(mat("IDOrdenEstructura"))
                    If dtEst.Rows.Count > 0 Then
                        dtEst.Rows(0)("QConsumida") = Nz(dtEst.Rows(0)("QConsumida"), 0) + movido
                        BusinessHelper.UpdateTable(dtEst)
                    End If
                End If
            Next
        End If

        Dim consumos As Integer = movimientos.Count
        ' Finished article
        If data.QBuena <> 0 Then
            Dim entradas() As StockData = data.DesglosePT
            If entradas Is Nothing OrElse entradas.Length = 0 Then
                Dim s As New StockData(orden("IDArticulo") & String.Empty, orden("IDAlmacen") & String.Empty, Math.Abs(data.QBuena), 0, 0, data.Fecha, enumTipoMovimiento.Entrada_Produccion)
                If data.QBuena2.HasValue Then s.Cantidad2 = Math.Abs(data.QBuena2.Value)
                If orden.Table.Columns.Contains("Lote") Then s.Lote = orden("Lote") & String.Empty
                entradas = New StockData() {s}
            End If
            For Each s As StockData In entradas
                s.FechaDocumento = data.Fecha
                s.Documento = orden("NOrden") & String.Empty
                s.IDDocumento = data.IDOrden
                If Length(s.Articulo) = 0 Then s.Articulo = orden("IDArticulo") & String.Empty
                If Length(s.Almacen) = 0 Then s.Almacen = orden("IDAlmacen") & String.Empty
                s.TipoMovimiento = IIf(data.QBuena > 0, enumTipoMovimiento.Entrada_Produccion, data.IDTipoMovimiento)
                Dim r As StockUpdateData = Mover(numero, s, data.QBuena < 0, services)
                movimientos.Add(r)
                If r.Estado <> EstadoStock.Actualizado Then Continue For
                NuevaLineaControl(dtEstCtl, resultado.IDOFControl, DBNull.Value, s, Math.Sign(data.QBuena), numero, r)
            Next
        End If
        BusinessHelper.UpdateTable(dtEstCtl)

        ' Rejected and doubtful detail
        For Each detalle As DataTable In New DataTable() {data.Rechazos, data.Dudosas}
            If detalle Is Nothing Then Continue For
            Dim clave As String = IIf(detalle Is data.Rechazos, "IDOFControlRechazo", "IDOFControlDudosa")
            Dim dtDet As DataTable = detalle.Copy
            If dtDet.Columns.Contains("DescCausaRechazo") Then dtDet.Columns.Remove("DescCausaRechazo")
            For Each det As DataRow In dtDet.Rows
                If det.RowState = DataRowState.Deleted Then Continue For
                det("IDOFControl") = resultado.IDOFControl
                If Length(det(clave)) = 0 Then det(clave) = AdminData.GetAutoNumeric
            Next
            dtDet.TableName = IIf(detalle Is data.Rechazos, "tbOFControlRechazo", "tbOFControlDudosa")
            BusinessHelper.UpdateTable(dtDet)
        Next

        ' The order
        orden("QFabricada") = Nz(orden("QFabricada"), 0) + data.QBuena
        orden("QRechazada") = Nz(orden("QRechazada"), 0) + data.QRechazada
        orden("QDudosa") = Nz(orden("QDudosa"), 0) + data.QDudosa
        If Length(orden("FechaInicioReal")) = 0 Then orden("FechaInicioReal") = data.Fecha
        If Nz(orden("QFabricada"), 0) >= Nz(orden("QFabricar"), 0) Then
            orden("Estado") = enumofEstado.OFFabricada
            orden("FechaFinReal") = data.Fecha
        End If
        BusinessHelper.UpdateTable(dtOrden)
        AdminData.CommitTx(True)

        ' With the permanent inventory the materials' movements post as the consumption and the
        ' article's as the output, as a work report's do (StockControlProduccion.ActualizarStockProduccion).
        If services.GetService(Of ParametroGeneral)().GestionInventarioPermanente Then
            Dim inventario As IStockInventarioPermanente = ProcessServer.ExecuteTask(Of ProcesoStocks.DataCreateIStockClass, IStockInventarioPermanente)(AddressOf ProcesoStocks.CreateIStockInventarios, _
                    New ProcesoStocks.DataCreateIStockClass(InventariosPermanentes.ENSAMBLADO_INV_PERMANENTE_STOCKS, InventariosPermanentes.CLASE_INV_PERMANENTE_STOCKS), services)
            If Not inventario Is Nothing Then
                inventario.SincronizarContaSalidaMP(movimientos.GetRange(0, consumos).ToArray, services)
                inventario.SincronizarContaEntradaPT(movimientos.GetRange(consumos, movimientos.Count - consumos).ToArray, services)
            End If
        End If

        resultado.Movimientos = movimientos.ToArray
        Return resultado
    End Function

    Private Shared Function Mover(ByVal numero As Integer, ByVal s As StockData, ByVal salida As Boolean, ByVal services As ServiceProvider) As StockUpdateData
        Dim r As StockUpdateData
        If salida Then
            r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Salida, New DataNumeroMovimientoSinc(numero, s, True), services)
        Else
            r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, s, True), services)
        End If
        If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
        Return r
    End Function

    Private Shared Sub NuevaLineaControl(ByVal dt As DataTable, ByVal idOFControl As Integer, ByVal idOrdenEstructura As Object, ByVal s As StockData, ByVal signo As Integer, ByVal numero As Integer, ByVal r As StockUpdateData)
        Dim fila As DataRow = dt.NewRow
        fila("IDOFControlEstructura") = AdminData.GetAutoNumeric
        fila("IDOFControl") = idOFControl
        fila("IDOrdenEstructura") = idOrdenEstructura
        fila("IDComponente") = s.Articulo
        fila("IDAlmacen") = s.Almacen
        fila("QMovimiento") = signo * s.Cantidad
        If s.Cantidad2 <> 0 Then fila("QMovimiento2") = signo * s.Cantidad2
        fila("IDMovimiento") = numero
        fila("IDLineaMovimiento") = r.IDLineaMovimiento
        dt.Rows.Add(fila)
    End Sub

End Class
