Option Compare Text

''' <summary>An awarded offer line (IDLineaOferta) and the quantity of it to order (its QCompra).</summary>
<Serializable()> Public Class DataOfertaCompra
    Public IDLineaOferta As Integer
    Public Cantidad As Double
    Public Sub New(ByVal IDLineaOferta As Integer, ByVal Cantidad As Double)
        Me.IDLineaOferta = IDLineaOferta
        Me.Cantidad = Cantidad
    End Sub
End Class

''' <summary>The awarded offer lines to order.</summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraOfertaCompra
    Public Ofertas() As DataOfertaCompra
    Public Sub New(ByVal Ofertas() As DataOfertaCompra)
        Me.Ofertas = Ofertas
    End Sub
End Class

''' <summary>
''' Purchase orders from awarded offer lines (the offer screen's "Generar Pedido de Compra" and the
''' offers query's "Generación de Pedidos de Compra a Proveedores"): one order per supplier of the
''' lines, numbered by the default counter of PedidoCompraCabecera; each offer line becomes an order
''' line of the offer's article in the quantity given, in the supplier's purchase unit, at the price
''' and discounts offered, delivered on the line's date (else the offer's), into the warehouse of the
''' request the offer answers (else the article's default one). The offer keeps the order it ended in
''' (IDPedido) and the order line its offer (IDOferta, IDLineaOferta). An offer that already has an
''' order, or a line not awarded, is not ordered again: its error is logged. Each order is saved in
''' its own transaction with its offers; one that fails is rolled back and logged, the others go on.
''' The log lists the orders made (IDElement IDPedido, NElement NPedido).
''' </summary>
Public Class PrcCrearPedidoCompraOfertaCompra
    Inherits Process(Of DataPrcCrearPedidoCompraOfertaCompra, LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearPedidoCompraOfertaCompra, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoCompraOfertaCompra, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Ofertas Is Nothing OrElse data.Ofertas.Length = 0 Then Return log

        Dim htCantidad As New Hashtable
        Dim ids(data.Ofertas.Length - 1) As Object
        For i As Integer = 0 To data.Ofertas.Length - 1
            ids(i) = data.Ofertas(i).IDLineaOferta
            htCantidad(data.Ofertas(i).IDLineaOferta) = data.Ofertas(i).Cantidad
        Next
        Dim dtLineas As DataTable = AdminData.GetData("vctlConsOfertasCompraOfertasCompra", New InListFilterItem("IDLineaOferta", ids, FilterType.Numeric), , "IDProveedor, IDOferta, IDLineaOferta")
        If dtLineas Is Nothing OrElse dtLineas.Rows.Count = 0 Then Return log

        ' Lines that can't be ordered: not awarded, or their offer already ended in an order.
        Dim proveedores As New List(Of String)
        Dim validas As New List(Of DataRow)
        For Each dr As DataRow In dtLineas.Rows
            If Not CBool(Nz(dr("Adjudicado"), False)) Then
                log.AddError(" Oferta: " & dr("IDOferta"), "La línea de la oferta no está adjudicada.")
            ElseIf Length(dr("IDPedido")) > 0 Then
                log.AddError(" Oferta: " & dr("IDOferta"), "Ya se ha creado anteriormente un pedido contra esta oferta.")
            Else
                validas.Add(dr)
                Dim IDProveedor As String = dr("IDProveedor") & String.Empty
                If Not proveedores.Contains(IDProveedor) Then proveedores.Add(IDProveedor)
            End If
        Next

        For Each IDProveedor As String In proveedores
            Dim drLineas As New List(Of DataRow)
            For Each dr As DataRow In validas
                If (dr("IDProveedor") & String.Empty) = IDProveedor Then drLineas.Add(dr)
            Next
            Try
                If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("La línea de la oferta no tiene proveedor.")
                AdminData.BeginTx()
                Dim dtCab As DataTable = ProcessServer.ExecuteTask(Of DataCrearPedidoOferta, DataTable)(AddressOf CrearPedido, New DataCrearPedidoOferta(IDProveedor, drLineas.ToArray(), htCantidad), services)
                AdminData.CommitTx(True)
                log.AddCreatedElement(dtCab.Rows(0)("IDPedido"), dtCab.Rows(0)("NPedido") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                Dim ofertas As New List(Of String)
                For Each dr As DataRow In drLineas
                    ofertas.Add(dr("IDOferta") & String.Empty)
                Next
                log.AddError(" Oferta: " & String.Join(", ", ofertas.ToArray()), ex.Message)
            End Try
        Next
        Return log
    End Function

    Public Class DataCrearPedidoOferta
        Public IDProveedor As String
        Public Lineas() As DataRow
        Public Cantidades As Hashtable
        Public Sub New(ByVal IDProveedor As String, ByVal Lineas() As DataRow, ByVal Cantidades As Hashtable)
            Me.IDProveedor = IDProveedor
            Me.Lineas = Lineas
            Me.Cantidades = Cantidades
        End Sub
    End Class

    ''' <summary>
    ''' The order of one supplier (inside the caller's transaction): its header, its lines and the
    ''' offers it ends. Returns the saved header.
    ''' </summary>
    <Task()> Public Shared Function CrearPedido(ByVal data As DataCrearPedidoOferta, ByVal services As ServiceProvider) As DataTable
        Dim oCab As New PedidoCompraCabecera
        Dim dtCab As DataTable = oCab.AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDPedido") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(PedidoCompraCabecera).Name, "NPedido")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para el pedido de compra.")
        drCab("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaPedido") = Today
        drCab("IDProveedor") = data.IDProveedor
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(data.IDProveedor)
        If dtProv Is Nothing OrElse dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(data.IDProveedor))
        If dtProv.Columns.Contains("IDMoneda") Then drCab("IDMoneda") = dtProv.Rows(0)("IDMoneda")
        drCab("CambioA") = 1
        drCab("CambioB") = 1
        drCab("Estado") = enumpclEstado.pclpedido
        dtCab.Rows.Add(drCab)

        Dim oLin As New PedidoCompraLinea
        Dim dtLin As DataTable = oLin.AddNew()
        Dim oCabOferta As New OfertaCabecera
        Dim dtOfertas As DataTable = Nothing
        For Each drOf As DataRow In data.Lineas
            Dim cantidad As Double = data.Cantidades(CInt(drOf("IDLineaOferta")))
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaPedido") = AdminData.GetAutoNumeric
            drLin("IDPedido") = drCab("IDPedido")
            drLin("IDOferta") = drOf("IDOferta")
            drLin("IDLineaOferta") = drOf("IDLineaOferta")
            drLin("IDArticulo") = drOf("IDArticulo")
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drOf("IDArticulo"))
            If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 Then drLin("DescArticulo") = dtArt.Rows(0)("DescArticulo")
            drLin("IDAlmacen") = AlmacenOferta(drOf)
            drLin("IDUdMedida") = IIf(Length(drOf("IDUDCompra")) > 0, drOf("IDUDCompra"), drOf("IDUDCompraOferta"))
            drLin("QPedida") = cantidad
            drLin("QServida") = 0
            drLin("Precio") = Nz(drOf("PrecioOfertado"), 0)
            drLin("Dto1") = Nz(drOf("Dto1"), 0)
            drLin("Dto2") = Nz(drOf("Dto2"), 0)
            drLin("Dto3") = Nz(drOf("Dto3"), 0)
            drLin("UdValoracion") = 1
            drLin("FechaEntrega") = IIf(Length(drOf("FechaEntr")) > 0, drOf("FechaEntr"), drOf("FechaEntrega"))
            Dim importe As Double = cantidad * drLin("Precio") * (1 - drLin("Dto1") / 100) * (1 - drLin("Dto2") / 100) * (1 - drLin("Dto3") / 100)
            drLin("Importe") = importe
            drLin("ImporteA") = importe * drCab("CambioA")
            drLin("ImporteB") = importe * drCab("CambioB")
            drLin("Estado") = enumpclEstado.pclpedido
            If Length(drOf("IDLineaSolicitud")) > 0 Then drLin("IDLineaSolicitud") = drOf("IDLineaSolicitud")
            dtLin.Rows.Add(drLin)

            ' The offer ends in this order.
            Dim dtOf As DataTable = oCabOferta.SelOnPrimaryKey(drOf("IDOferta"))
            If dtOfertas Is Nothing Then dtOfertas = dtOf.Clone
            If dtOf.Rows.Count > 0 AndAlso dtOfertas.Select("IDOferta = '" & (drOf("IDOferta") & String.Empty).Replace("'", "''") & "'").Length = 0 Then
                dtOf.Rows(0)("IDPedido") = drCab("IDPedido")
                dtOfertas.ImportRow(dtOf.Rows(0))
            End If
        Next

        BusinessHelper.UpdateTable(GetType(PedidoCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtLin)
        If Not dtOfertas Is Nothing AndAlso dtOfertas.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(OfertaCabecera).Name, dtOfertas)
        Return dtCab
    End Function

    ''' <summary>The warehouse of the request line the offer answers, else the article's default one.</summary>
    Private Shared Function AlmacenOferta(ByVal drOf As DataRow) As Object
        If Length(drOf("IDLineaSolicitud")) > 0 Then
            Dim dtSol As DataTable = New SolicitudCompraLinea().SelOnPrimaryKey(drOf("IDLineaSolicitud"))
            If Not dtSol Is Nothing AndAlso dtSol.Rows.Count > 0 AndAlso Length(dtSol.Rows(0)("IDAlmacen")) > 0 Then Return dtSol.Rows(0)("IDAlmacen")
        End If
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", drOf("IDArticulo")))
        f.Add(New BooleanFilterItem("Predeterminado", True))
        Dim dtAlm As DataTable = New ArticuloAlmacen().Filter(f)
        If Not dtAlm Is Nothing AndAlso dtAlm.Rows.Count > 0 Then Return dtAlm.Rows(0)("IDAlmacen")
        Return DBNull.Value
    End Function

End Class
