''' <summary>
''' Rows the tests stand on, written through the entities of 077 and 174 (each test makes its own codes,
''' so runs do not meet): the currency and the parameters the money rules read, articles, warehouses,
''' orders and delivery notes.
''' </summary>
Public Module Datos

    Public Const Moneda As String = "EUR"

    Public Function NuevoCodigo(ByVal prefijo As String) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>Inserts a row of an entity with the given column values.</summary>
    Public Sub Insertar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        bo.Update(NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a new row of an entity the way a screen does (DataEngine.Update: validation, then the save).</summary>
    Public Sub Guardar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        Dim dt As DataTable = NuevaFila(bo, valores)
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = bo.Entity, .Data = dt, .CreateTransaction = True}, Nothing)
    End Sub

    ''' <summary>The entity's new-record table with one row of the given column/value pairs.</summary>
    Private Function NuevaFila(ByVal bo As BusinessHelper, ByVal valores() As Object) As DataTable
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>Sets a parameter (tbParametro), adding its row when missing.</summary>
    Public Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ''' <summary>The currency EUR (2 decimals, rates 1) as the internal currencies A and B.</summary>
    Public Sub MonedaInterna()
        If New Cyrinex.Expertis.Business.General.Moneda().SelOnPrimaryKey(Moneda).Rows.Count = 0 Then
            Insertar(New Cyrinex.Expertis.Business.General.Moneda(), "IDMoneda", Moneda, "DescMoneda", "Euro", "CambioA", 1, "CambioB", 1, "NDecimalesImp", 2, "NDecimalesPrec", 4)
        End If
        Parametro("MONINTA", Moneda)
        Parametro("MONINTB", Moneda)
    End Sub

    Public Function TipoIva(ByVal factor As Double) As String
        Dim id As String = NuevoCodigo("I")
        Insertar(New TipoIva(), "IDTipoIva", id, "DescTipoIva", "IVA " & factor, "Factor", factor)
        Return id
    End Function

    ''' <summary>An article kept in stock in the warehouse with the given stock.</summary>
    Public Function ArticuloEnAlmacen(ByVal almacen As String, ByVal stock As Double, ByVal ParamArray columnas() As Object) As String
        Dim id As String = NuevoCodigo("A")
        Dim valores As New List(Of Object)(New Object() {"IDArticulo", id, "DescArticulo", "Artículo " & id, "IDUDInterna", "UD"})
        valores.AddRange(columnas)
        Insertar(New Articulo(), valores.ToArray())
        Insertar(New ArticuloAlmacen(), "IDArticulo", id, "IDAlmacen", almacen, "StockFisico", stock, "Predeterminado", True)
        Return id
    End Function

    Public Function Stock(ByVal articulo As String, ByVal almacen As String) As Double
        Return New ArticuloAlmacen().SelOnPrimaryKey(articulo, almacen).Rows(0)("StockFisico")
    End Function

    ''' <summary>A sales order of the customer in EUR, grouping by customer unless told by order.</summary>
    Public Function Pedido(ByVal cliente As String, Optional ByVal agrupacion As enummcAgrupAlbaran = enummcAgrupAlbaran.mcCliente) As Integer
        Dim id As Integer = NuevoID()
        Insertar(New PedidoVentaCabecera(), "IDPedido", id, "NPedido", "P" & id, "IDCliente", cliente, "IDMoneda", Moneda, _
                 "FechaPedido", Today, "IDFormaEnvio", "FE", "IDCondicionEnvio", "CE", "AgrupAlbaran", agrupacion)
        Return id
    End Function

    Public Function LineaPedido(ByVal pedido As Integer, ByVal articulo As String, ByVal almacen As String, ByVal iva As String, _
                                ByVal cantidad As Double, ByVal precio As Double, Optional ByVal dto1 As Double = 0) As Integer
        Dim id As Integer = NuevoID()
        Insertar(New PedidoVentaLinea(), "IDLineaPedido", id, "IDPedido", pedido, "IDArticulo", articulo, "DescArticulo", articulo, _
                 "IDAlmacen", almacen, "IDTipoIva", iva, "QPedida", cantidad, "QServida", 0, "Precio", precio, "Dto1", dto1, "UdValoracion", 1)
        Return id
    End Function

    ''' <summary>An empty delivery note of the customer in EUR, its B rate 2.</summary>
    Public Function Albaran(ByVal cliente As String) As Integer
        Dim id As Integer = NuevoID()
        Insertar(New AlbaranVentaCabecera(), "IDAlbaran", id, "NAlbaran", "A" & id, "IDCliente", cliente, "IDMoneda", Moneda, _
                 "CambioA", 1, "CambioB", 2, "FechaAlbaran", Today, "IDFormaEnvio", "FE", "IDCondicionEnvio", "CE", "Estado", 0)
        Return id
    End Function

    Public Function Servir(ByVal pedido As Integer, ByVal linea As Integer, ByVal cantidad As Double) As CrearAlbaranVentaInfo
        Dim info As New CrearAlbaranVentaInfo
        info.IDPedido = pedido
        info.IDLinea = linea
        info.Cantidad = cantidad
        Return info
    End Function

    ''' <summary>Runs the process that adds order lines to an existing delivery note, as the expeditions screen does.</summary>
    Public Function AlbaranarEnExistente(ByVal albaran As Integer, ByVal ParamArray infos() As CrearAlbaranVentaInfo) As AlbaranLogProcess
        Dim engine As New DataEngine
        Return engine.RunProcess(GetType(PrcAlbaranPedidoEnAlbaranExistente), New DataPedidoAlbaranar(albaran, infos))
    End Function

    Public Function LineasAlbaran(ByVal albaran As Integer) As DataTable
        Return New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", albaran), "IDLineaAlbaran")
    End Function

    ''' <summary>The message of an error, through the wrappers remoting and reflection put around it.</summary>
    Public Function Mensaje(ByVal ex As Exception) As String
        Dim s As String = String.Empty
        While ex IsNot Nothing
            s &= ex.Message & " | "
            ex = ex.InnerException
        End While
        Return s
    End Function

End Module
