Option Compare Text

''' <summary>
''' A purchase order line to receive (the order receipt screen's checked line): the quantity received
''' in the order's unit (Cantidad), in the article's internal unit (CantidadInterna) and in its
''' second unit (Cantidad2, when it has one), the delivery date typed on the line (FechaEntrega,
''' empty: the note's) and the lots or serial numbers it comes in (Lotes, as the screen's lot and
''' serial dialogs give them).
''' </summary>
<Serializable()> Public Class CrearAlbaranCompraInfo
    Public IDLineaPedido As Integer
    Public Cantidad As Double
    Public CantidadInterna As Double
    Public Cantidad2 As Nullable(Of Double)
    Public FechaEntrega As Object
    Public Lotes() As StockData
    Public Sub New()
    End Sub
    Public Sub New(ByVal IDLineaPedido As Integer, ByVal Cantidad As Double)
        Me.IDLineaPedido = IDLineaPedido
        Me.Cantidad = Cantidad
        Me.CantidadInterna = Cantidad
    End Sub
End Class

''' <summary>
''' The order lines to receive, the counter of the delivery notes (empty: the entity's default),
''' their date and the supplier's own delivery note number (SuAlbaran, may be empty).
''' </summary>
<Serializable()> Public Class DataPrcAlbaranarPedCompra
    Public Lineas() As CrearAlbaranCompraInfo
    Public IDContador As String
    Public FechaAlbaran As Date
    Public SuAlbaran As String
    Public Sub New(ByVal Lineas() As CrearAlbaranCompraInfo, ByVal IDContador As String, ByVal FechaAlbaran As Date, ByVal SuAlbaran As String)
        Me.Lineas = Lineas
        Me.IDContador = IDContador
        Me.FechaAlbaran = FechaAlbaran
        Me.SuAlbaran = SuAlbaran
    End Sub
End Class

''' <summary>
''' Purchase delivery notes from purchase order lines (the order receipt screen's "Generar Albarán"):
''' one note per supplier and currency of the orders, numbered by the counter given (else the default
''' of AlbaranCompraCabecera) and dated as asked. Each order line received becomes a note line of its
''' article, warehouse, unit, price and discounts, in the quantity received, its stock not yet updated
''' and not invoiced; the order line adds the quantity to QServida and becomes partly received, or
''' received once QServida reaches QPedida. A quantity of 0 or an order line closed is not received
''' (logged). Each note is saved in its own transaction with its order lines; one that fails is rolled
''' back and logged, the others go on. With the parameter of automatic stock update of purchase notes
''' (ACTAUTALBC) on, the stock of the notes made is updated at once (but for kit and subcontracting
''' lines). The log lists the notes made (IDElement IDAlbaran, NElement NAlbaran) and the stock moved.
''' </summary>
Public Class PrcAlbaranarPedCompra
    Inherits Process(Of DataPrcAlbaranarPedCompra, AlbaranLogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAlbaranarPedCompra, AlbaranLogProcess)(AddressOf CrearAlbaranes)
    End Sub

    <Task()> Public Shared Function CrearAlbaranes(ByVal data As DataPrcAlbaranarPedCompra, ByVal services As ServiceProvider) As AlbaranLogProcess
        Dim log As New AlbaranLogProcess
        If data.Lineas Is Nothing OrElse data.Lineas.Length = 0 Then Return log

        Dim htInfo As New Hashtable
        Dim ids As New List(Of Object)
        For Each info As CrearAlbaranCompraInfo In data.Lineas
            If info.Cantidad = 0 Then
                log.CreateData.AddError(" Línea de pedido: " & info.IDLineaPedido, "La cantidad a recibir es cero.")
            Else
                htInfo(info.IDLineaPedido) = info
                ids.Add(info.IDLineaPedido)
            End If
        Next
        If ids.Count = 0 Then Return log

        Dim dtPedLin As DataTable = New PedidoCompraLinea().Filter(New InListFilterItem("IDLineaPedido", ids.ToArray(), FilterType.Numeric))
        Dim cabeceras As New Hashtable
        Dim grupos As New List(Of String)
        Dim lineasGrupo As New Hashtable
        For Each dr As DataRow In dtPedLin.Select(Nothing, "IDPedido, IDLineaPedido")
            If Nz(dr("Estado"), 0) = enumpclEstado.pclCerrado Then
                log.CreateData.AddError(" Línea de pedido: " & dr("IDLineaPedido"), "La línea del pedido está cerrada.")
                Continue For
            End If
            If Not cabeceras.ContainsKey(dr("IDPedido")) Then
                Dim dtCab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(dr("IDPedido"))
                cabeceras(dr("IDPedido")) = dtCab.Rows(0)
            End If
            Dim drCab As DataRow = cabeceras(dr("IDPedido"))
            Dim clave As String = (drCab("IDProveedor") & String.Empty) & "|" & (drCab("IDMoneda") & String.Empty)
            If Not lineasGrupo.ContainsKey(clave) Then
                grupos.Add(clave)
                lineasGrupo(clave) = New List(Of DataRow)
            End If
            CType(lineasGrupo(clave), List(Of DataRow)).Add(dr)
        Next

        Dim automatica As Boolean = New Parametro().ActAutomaticaAlbCompra()
        For Each clave As String In grupos
            Dim lineas As List(Of DataRow) = lineasGrupo(clave)
            Dim dtAlb As DataTable = Nothing
            Try
                AdminData.BeginTx()
                dtAlb = ProcessServer.ExecuteTask(Of DataCrearAlbaran, DataTable)(AddressOf CrearAlbaran, New DataCrearAlbaran(data, lineas.ToArray(), cabeceras(lineas(0)("IDPedido")), htInfo), services)
                AdminData.CommitTx(True)
                log.CreateData.AddCreatedElement(dtAlb.Rows(0)("IDAlbaran"), dtAlb.Rows(0)("NAlbaran") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                Dim pedidos As New List(Of String)
                For Each dr As DataRow In lineas
                    pedidos.Add(dr("IDPedido") & "/" & dr("IDLineaPedido"))
                Next
                log.CreateData.AddError(" Pedido: " & String.Join(", ", pedidos.ToArray()), ex.Message)
                Continue For
            End Try
            If automatica Then
                Dim stock() As StockUpdateData = ProcessServer.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranCompraCabecera.ActualizarStockAlbaran, CInt(dtAlb.Rows(0)("IDAlbaran")), services)
                Dim n As Integer = log.StockUpdateData.Length
                ReDim Preserve log.StockUpdateData(n + stock.Length - 1)
                stock.CopyTo(log.StockUpdateData, n)
            End If
        Next
        Return log
    End Function

    Public Class DataCrearAlbaran
        Public Datos As DataPrcAlbaranarPedCompra
        Public Lineas() As DataRow
        Public Pedido As DataRow
        Public Info As Hashtable
        Public Sub New(ByVal Datos As DataPrcAlbaranarPedCompra, ByVal Lineas() As DataRow, ByVal Pedido As DataRow, ByVal Info As Hashtable)
            Me.Datos = Datos
            Me.Lineas = Lineas
            Me.Pedido = Pedido
            Me.Info = Info
        End Sub
    End Class

    ''' <summary>
    ''' The note of one supplier (inside the caller's transaction): its header, its lines and the
    ''' order lines it receives. Returns the saved header.
    ''' </summary>
    <Task()> Public Shared Function CrearAlbaran(ByVal data As DataCrearAlbaran, ByVal services As ServiceProvider) As DataTable
        Dim dtCab As DataTable = New AlbaranCompraCabecera().AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDAlbaran") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(AlbaranCompraCabecera).Name, "NAlbaran", IIf(Length(data.Datos.IDContador) > 0, data.Datos.IDContador, Nothing))
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para el albarán de compra.")
        drCab("NAlbaran") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaAlbaran") = IIf(data.Datos.FechaAlbaran = Date.MinValue, Today, data.Datos.FechaAlbaran)
        drCab("IDProveedor") = data.Pedido("IDProveedor")
        drCab("IDMoneda") = data.Pedido("IDMoneda")
        drCab("CambioA") = Nz(data.Pedido("CambioA"), 1)
        drCab("CambioB") = Nz(data.Pedido("CambioB"), 1)
        drCab("Estado") = enumaccEstado.accNoFacturado
        If Length(data.Datos.SuAlbaran) > 0 AndAlso dtCab.Columns.Contains("SuAlbaran") Then drCab("SuAlbaran") = data.Datos.SuAlbaran
        dtCab.Rows.Add(drCab)

        Dim dtLin As DataTable = New AlbaranCompraLinea().AddNew()
        Dim dtPed As DataTable = data.Lineas(0).Table.Clone
        For Each drPed As DataRow In data.Lineas
            Dim info As CrearAlbaranCompraInfo = data.Info(CInt(drPed("IDLineaPedido")))
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaAlbaran") = AdminData.GetAutoNumeric
            drLin("IDAlbaran") = drCab("IDAlbaran")
            drLin("IDPedido") = drPed("IDPedido")
            drLin("IDLineaPedido") = drPed("IDLineaPedido")
            drLin("IDArticulo") = drPed("IDArticulo")
            drLin("DescArticulo") = drPed("DescArticulo")
            drLin("IDAlmacen") = drPed("IDAlmacen")
            drLin("IDUdMedida") = drPed("IDUdMedida")
            drLin("QServida") = info.Cantidad
            If dtLin.Columns.Contains("QInterna") Then drLin("QInterna") = info.CantidadInterna
            If dtLin.Columns.Contains("QInterna2") AndAlso info.Cantidad2.HasValue Then drLin("QInterna2") = info.Cantidad2.Value
            drLin("Precio") = Nz(drPed("Precio"), 0)
            drLin("Dto1") = Nz(drPed("Dto1"), 0)
            drLin("Dto2") = Nz(drPed("Dto2"), 0)
            drLin("Dto3") = Nz(drPed("Dto3"), 0)
            Dim udValoracion As Double = Nz(drPed("UdValoracion"), 1)
            If udValoracion = 0 Then udValoracion = 1
            drLin("UdValoracion") = udValoracion
            Dim importe As Double = info.Cantidad * drLin("Precio") * (1 - drLin("Dto1") / 100) * (1 - drLin("Dto2") / 100) * (1 - drLin("Dto3") / 100) / udValoracion
            drLin("Importe") = importe
            drLin("ImporteA") = importe * drCab("CambioA")
            drLin("ImporteB") = importe * drCab("CambioB")
            If drPed.Table.Columns.Contains("TipoLineaCompra") AndAlso Length(drPed("TipoLineaCompra")) > 0 Then
                drLin("TipoLineaAlbaran") = drPed("TipoLineaCompra")
            Else
                drLin("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.aclNormal
            End If
            If drPed.Table.Columns.Contains("IDOrdenRuta") AndAlso dtLin.Columns.Contains("IDOrdenRuta") Then drLin("IDOrdenRuta") = drPed("IDOrdenRuta")
            drLin("EstadoStock") = enumaclEstadoStock.aclNoActualizado
            drLin("EstadoFactura") = enumaclEstadoFactura.aclNoFacturado
            If dtLin.Columns.Contains("FechaEntrega") Then drLin("FechaEntrega") = IIf(Length(info.FechaEntrega) > 0, info.FechaEntrega, drCab("FechaAlbaran"))
            dtLin.Rows.Add(drLin)

            ' The order line receives the quantity.
            drPed("QServida") = Nz(drPed("QServida"), 0) + info.Cantidad
            If drPed("QServida") >= Nz(drPed("QPedida"), 0) Then
                drPed("Estado") = enumpclEstado.pclservido
            Else
                drPed("Estado") = enumpclEstado.pclparcservido
            End If
            dtPed.ImportRow(drPed)
        Next

        BusinessHelper.UpdateTable(GetType(AlbaranCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(AlbaranCompraLinea).Name, dtLin)
        BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtPed)

        ' The lots each line comes in, kept for its stock update.
        For Each drLin As DataRow In dtLin.Rows
            Dim info As CrearAlbaranCompraInfo = data.Info(CInt(drLin("IDLineaPedido")))
            If Not info.Lotes Is Nothing AndAlso info.Lotes.Length > 0 Then
                ProcessServer.ExecuteTask(Of AlbaranCompraLote.DataInsertLoteLin)(AddressOf AlbaranCompraLote.InsertarDesgloseLoteLinea, New AlbaranCompraLote.DataInsertLoteLin(info.Lotes, CInt(drLin("IDLineaAlbaran"))), services)
            End If
        Next
        Return dtCab
    End Function

End Class
