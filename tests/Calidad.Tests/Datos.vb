''' <summary>
''' Rows the quality and maintenance tests stand on, written through the entities of 174, 077, 075 and
''' 067 (each test makes its own codes, so runs do not meet): the currency and the parameters, assets,
''' labour masters and prices, articles in a warehouse, work orders saved as their screen saves them,
''' preventive plans; and the calls the screens make.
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
        GuardarTabla(bo.Entity, NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a table of an entity the way a screen does, with the tables of its grids.</summary>
    Public Sub GuardarTabla(ByVal entidad As String, ByVal dt As DataTable, ByVal ParamArray hijos() As UpdatedData)
        Dim datos As New UpdateData With {.EntityName = entidad, .Data = dt, .CreateTransaction = True}
        For Each h As UpdatedData In hijos
            datos.UpdateDataInfo.Add(h)
        Next
        Dim engine As New DataEngine
        engine.Update(datos, Nothing)
    End Sub

    ''' <summary>The table of a grid of a screen, linked to the screen's record by the fields given.</summary>
    Public Function Rejilla(ByVal entidad As String, ByVal dt As DataTable, ByVal campo As String) As UpdatedData
        Return New UpdatedData(entidad, entidad, New String() {campo}, New String() {campo}, dt)
    End Function

    ''' <summary>The row the entity's AddNew process fills (AddNewForm), with the given values over it.</summary>
    Public Function Ficha(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object) As DataTable
        Dim dt As DataTable = bo.AddNewForm()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dt.Rows(0)(CStr(valores(i))) = valores(i + 1)
        Next
        Return dt
    End Function

    ''' <summary>The entity's new-record table with one row of the given column/value pairs.</summary>
    Public Function NuevaFila(ByVal bo As BusinessHelper, ByVal valores() As Object) As DataTable
        Dim dt As DataTable = bo.AddNew()
        AñadirFila(dt, valores)
        Return dt
    End Function

    Public Sub AñadirFila(ByVal dt As DataTable, ByVal ParamArray valores() As Object)
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
    End Sub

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
        Parametro("MONPRED", Moneda)
    End Sub

    ''' <summary>An asset whose stopped hour costs what is given.</summary>
    Public Function Activo(ByVal costeParada As Double) As String
        Dim id As String = NuevoCodigo("M")
        Insertar(New Activo(), "IDActivo", id, "DescActivo", "Activo " & id, "CosteParada", costeParada)
        Return id
    End Function

    ''' <summary>A category whose hour of the type costs (and sells at) the given prices from the date on.</summary>
    Public Function Categoria(ByVal hora As String, ByVal desde As Date, ByVal precio As Double, ByVal venta As Double) As String
        Dim id As String = NuevoCodigo("G")
        Insertar(New Cyrinex.Expertis.Business.General.Categoria(), "IDCategoria", id, "DescCategoria", "Categoría " & id)
        PrecioHora(id, hora, desde, precio, venta)
        Return id
    End Function

    Public Sub PrecioHora(ByVal categoria As String, ByVal hora As String, ByVal desde As Date, ByVal precio As Double, ByVal venta As Double)
        Insertar(New HoraCategoria(), "IDCategoria", categoria, "IDHora", hora, "FechaDesde", desde, "PrecioHoraA", precio, "PrecioVentaA", venta)
    End Sub

    ''' <summary>An operator of the trade and category (of the contractor, when external).</summary>
    Public Function Operario(ByVal oficio As String, ByVal categoria As String, Optional ByVal proveedor As String = Nothing) As String
        Dim id As String = NuevoCodigo("O")
        Insertar(New Cyrinex.Expertis.Business.General.Operario(), "IDOperario", id, "DescOperario", "Operario " & id, "IDOficio", oficio, _
                 "IDCategoria", categoria, "IDProveedor", IIf(proveedor Is Nothing, DBNull.Value, proveedor), "Externo", proveedor IsNot Nothing)
        Return id
    End Function

    Public Function Almacen() As String
        Dim id As String = NuevoCodigo("W")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Almacen(), "IDAlmacen", id, "DescAlmacen", "Almacén " & id)
        Return id
    End Function

    ''' <summary>An article kept in stock in the warehouse with the given stock, at the standard price.</summary>
    Public Function ArticuloEnAlmacen(ByVal almacen As String, ByVal stock As Double, ByVal precio As Double) As String
        Dim id As String = NuevoCodigo("A")
        Insertar(New Articulo(), "IDArticulo", id, "DescArticulo", "Artículo " & id, "IDUDInterna", "UD", "PrecioEstandarA", precio)
        Insertar(New ArticuloAlmacen(), "IDArticulo", id, "IDAlmacen", almacen, "StockFisico", stock, "Predeterminado", True)
        Return id
    End Function

    Public Function Stock(ByVal articulo As String, ByVal almacen As String) As Double
        Return New ArticuloAlmacen().SelOnPrimaryKey(articulo, almacen).Rows(0)("StockFisico")
    End Function

    ''' <summary>A supplier of the contractors' type (parameter TPROVCONTR).</summary>
    Public Function Contratista() As String
        Dim id As String = NuevoCodigo("P")
        Insertar(New Proveedor(), "IDProveedor", id, "DescProveedor", "Contrata " & id, "IDMoneda", Moneda, "IDTipoProveedor", "CON")
        Return id
    End Function

    ''' <summary>The new work order as its screen fills it (MntoOT's AddNew), of the asset, corrective.</summary>
    Public Function NuevaOT(ByVal activo As String, ByVal ParamArray valores() As Object) As DataTable
        Dim dt As DataTable = Ficha(New MntoOT(), "IDActivo", activo, "IDTipoOT", "COR", "DescOT", "Avería " & activo)
        For i As Integer = 0 To valores.Length - 1 Step 2
            dt.Rows(0)(CStr(valores(i))) = valores(i + 1)
        Next
        Return dt
    End Function

    ''' <summary>Saves the work order as its screen does, with the new control lines of its grids.</summary>
    Public Sub GuardarOT(ByVal ot As DataTable, Optional ByVal control As DataTable = Nothing, Optional ByVal previstas As DataTable = Nothing)
        Dim hijos As New List(Of UpdatedData)
        If control IsNot Nothing Then hijos.Add(Rejilla(GetType(MntoOTControlLinea).Name, control, "IDOT"))
        If previstas IsNot Nothing Then hijos.Add(Rejilla(GetType(MntoOTPrevLinea).Name, previstas, "IDOT"))
        GuardarTabla(GetType(MntoOT).Name, ot, hijos.ToArray())
    End Sub

    ''' <summary>A control line of the order (not saved) with the given values, its amounts by the line's rules as the grid applies them.</summary>
    Public Function LineaControl(ByVal idot As Integer, ByVal tipo As enumOTTipoLineasControl, ByVal ParamArray valores() As Object) As BusinessData
        Dim linea As New BusinessData(NuevaFila(New MntoOTControlLinea(), New Object() {"IDOT", idot, "Tipo", tipo}).Rows(0))
        Dim bo As New MntoOTControlLinea
        ' The grids of the order pass its request date, with which the rates reprice the line.
        Dim contexto As New BusinessData
        contexto("FechaSolicitud") = Today
        For i As Integer = 0 To valores.Length - 1 Step 2
            linea = bo.ApplyBusinessRule(CStr(valores(i)), valores(i + 1), linea, contexto)
        Next
        Return linea
    End Function

    ''' <summary>The control lines as the grid's table of new rows.</summary>
    Public Function TablaControl(ByVal ParamArray lineas() As BusinessData) As DataTable
        Dim dt As DataTable = New MntoOTControlLinea().AddNew()
        For Each l As BusinessData In lineas
            Dim dr As DataRow = dt.NewRow()
            For Each col As DataColumn In dt.Columns
                If l.ContainsKey(col.ColumnName) AndAlso l(col.ColumnName) IsNot Nothing Then dr(col) = l(col.ColumnName)
            Next
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Public Function Orden(ByVal idot As Integer) As DataRow
        Return New MntoOT().SelOnPrimaryKey(idot).Rows(0)
    End Function

    Public Function LineasControl(ByVal idot As Integer) As DataTable
        Return New MntoOTControlLinea().Filter(New NumberFilterItem("IDOT", idot), "IDMntoOTControl")
    End Function

    Public Function LineasPrevistas(ByVal idot As Integer) As DataTable
        Return New MntoOTPrevLinea().Filter(New NumberFilterItem("IDOT", idot), "IDMntoOTPrev")
    End Function

    ''' <summary>A preventive plan of the planned time given.</summary>
    Public Function Preventivo(Optional ByVal tiempo As Double = 0) As String
        Dim id As String = NuevoCodigo("V")
        Insertar(New PreventivoCabecera(), "IDPreventivo", id, "DescPreventivo", "Preventivo " & id, "TiempoPrev", tiempo, "ParadaPrev", tiempo)
        Return id
    End Function

    ''' <summary>The asset in the plan (a line of PreventivoActivo with the values given); returns its IDLineaActivo.</summary>
    Public Function PlanActivo(ByVal preventivo As String, ByVal activo As String, ByVal ParamArray valores() As Object) As Integer
        Dim id As Integer = NuevoID()
        Dim v As New List(Of Object)(New Object() {"IDLineaActivo", id, "IDPreventivo", preventivo, "IDActivo", activo, _
                                                   "LunesExcluido", False, "MartesExcluido", False, "MiercolesExcluido", False, "JuevesExcluido", False, _
                                                   "ViernesExcluido", False, "SabadoExcluido", True, "DomingoExcluido", True, "Criterio", 0, _
                                                   "Obligatorio", True, "Planificar", False, "ConContrata", False, "Coeficiente", 100})
        v.AddRange(valores)
        Insertar(New PreventivoActivo(), v.ToArray())
        Return id
    End Function

    ''' <summary>Runs a task as the screens do (ExpertisApp.ExecuteTask: DataEngine.ExecuteTask).</summary>
    Public Function Tarea(ByVal tipo As Type, ByVal metodo As String, ByVal data As Object) As Object
        Dim engine As New DataEngine
        Return engine.ExecuteTask(tipo, metodo, data)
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
