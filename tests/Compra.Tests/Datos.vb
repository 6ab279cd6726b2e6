''' <summary>
''' Rows the purchase tests stand on, written through the entities of 077, 174 and 068 (each test
''' makes its own codes, so runs do not meet): the currency, units, articles with their suppliers,
''' warehouse and specification template, suppliers, counters; and the calls the screens make.
''' </summary>
Public Module Datos

    Public Const Moneda As String = "EUR"

    Public Function NuevoCodigo(ByVal prefijo As String) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    ''' <summary>Inserts a row of an entity with the given column values.</summary>
    Public Sub Insertar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        bo.Update(NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a new row of an entity the way a screen does (DataEngine.Update: validation, then the save).</summary>
    Public Sub Guardar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        GuardarTabla(bo.Entity, NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a table of an entity the way a screen does.</summary>
    Public Sub GuardarTabla(ByVal entidad As String, ByVal dt As DataTable)
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = entidad, .Data = dt, .CreateTransaction = True}, Nothing)
    End Sub

    ''' <summary>Saves a new row as its screen does: the row the entity's AddNew process fills (AddNewForm), with the given values over it.</summary>
    Public Sub GuardarFicha(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        Dim dt As DataTable = Ficha(bo, valores)
        GuardarTabla(bo.Entity, dt)
    End Sub

    ''' <summary>The row the entity's AddNew process fills, with the given values over it.</summary>
    Public Function Ficha(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object) As DataTable
        Dim dt As DataTable = bo.AddNewForm()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dt.Rows(0)(CStr(valores(i))) = valores(i + 1)
        Next
        Return dt
    End Function

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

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
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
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

    Public Function Unidad() As String
        Dim id As String = NuevoCodigo("U")
        Insertar(New UdMedida(), "IDUdMedida", id, "DescUdMedida", "Unidad " & id)
        Return id
    End Function

    ''' <summary>A warehouse of the management centre.</summary>
    Public Function Almacen(ByVal centroGestion As String) As String
        Dim id As String = NuevoCodigo("W")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Almacen(), "IDAlmacen", id, "DescAlmacen", "Almacén " & id, "IDCentroGestion", centroGestion)
        Return id
    End Function

    ''' <summary>A purchased article in the unit (internal and purchase), kept by default in the warehouse.</summary>
    Public Function Articulo(ByVal unidad As String, ByVal almacen As String, ByVal ParamArray columnas() As Object) As String
        Dim id As String = NuevoCodigo("A")
        Dim valores As New List(Of Object)(New Object() {"IDArticulo", id, "DescArticulo", "Artículo " & id, "IDUDInterna", unidad, _
                                                          "IDUDCompra", unidad, "Compra", True, "Activo", True})
        valores.AddRange(columnas)
        Insertar(New Cyrinex.Expertis.Business.Negocio.Articulo(), valores.ToArray())
        Insertar(New ArticuloAlmacen(), "IDArticulo", id, "IDAlmacen", almacen, "Predeterminado", True)
        Return id
    End Function

    ''' <summary>A supplier in EUR with its payment terms.</summary>
    Public Function Proveedor() As String
        Dim id As String = NuevoCodigo("P")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Proveedor(), "IDProveedor", id, "DescProveedor", "Proveedor " & id, "IDMoneda", Moneda, _
                 "IDFormaPago", "FP" & id.Substring(1, 4), "IDCondicionPago", "CP" & id.Substring(1, 4), "IDDiaPago", "DP" & id.Substring(1, 4))
        Return id
    End Function

    ''' <summary>The supplier sells the article at the price (its default supplier when told so).</summary>
    Public Sub Suministra(ByVal articulo As String, ByVal proveedor As String, ByVal precio As Double, Optional ByVal predeterminado As Boolean = False)
        Insertar(New ArticuloProveedor(), "IDArticulo", articulo, "IDProveedor", proveedor, "RefProveedor", "R-" & proveedor, _
                 "Precio", precio, "Predeterminado", predeterminado)
    End Sub

    ''' <summary>A counter that the entity may use (its default one when told so), its numbers prefixed.</summary>
    Public Function Contador(ByVal entidad As String, Optional ByVal predeterminado As Boolean = False) As String
        Dim id As String = NuevoCodigo("K")
        Insertar(New Cyrinex.Expertis.Business.General.Contador(), "IDContador", id, "DescContador", "Contador " & entidad, _
                 "Texto", id.Substring(1, 5) & "-", "Contador", 1, "Longitud", 3, "Numerico", False)
        Insertar(New EntidadContador(), "Entidad", entidad, "IDContador", id, "Predeterminado", predeterminado)
        Return id
    End Function

    ''' <summary>The rows the purchase planning hands over for requests (PrcCrearSolicitudCompraPlanif).</summary>
    Public Function Planificacion() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("DescArticulo", GetType(String))
        dt.Columns.Add("IDUDCompra", GetType(String))
        dt.Columns.Add("IDProveedor", GetType(String))
        dt.Columns.Add("FechaEntrega", GetType(Date))
        dt.Columns.Add("FechaTopeResp", GetType(Date))
        dt.Columns.Add("CantidadMarca1", GetType(Double))
        dt.Columns.Add("PrecioPrevMatA", GetType(Double))
        Return dt
    End Function

    ''' <summary>Runs a process as the screens do (DataEngine.RunProcess).</summary>
    Public Function Ejecutar(ByVal proceso As Type, ByVal data As Object) As Object
        Dim engine As New DataEngine
        Return engine.RunProcess(proceso, data)
    End Function

    ''' <summary>Runs a task as the screens do (ExpertisApp.ExecuteTask: DataEngine.ExecuteTask).</summary>
    Public Function Tarea(ByVal tipo As Type, ByVal metodo As String, ByVal data As Object) As Object
        Dim engine As New DataEngine
        Return engine.ExecuteTask(tipo, metodo, data)
    End Function

    Public Function LineasSolicitud(ByVal solicitud As String) As DataTable
        Return New SolicitudCompraLinea().Filter(New StringFilterItem("IDSolicitud", solicitud), "IDLineaSolicitud")
    End Function

    Public Function LineasOferta(ByVal oferta As String) As DataTable
        Return New OfertaLinea().Filter(New StringFilterItem("IDOferta", oferta), "IDLineaOferta")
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
