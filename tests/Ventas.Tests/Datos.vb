''' <summary>
''' Rows the sales tests stand on, written through the entities (each test makes its own codes, so
''' runs do not meet): the currency and the parameters the rules read, customers, articles,
''' invoices.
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
    Public Function NuevaFila(ByVal bo As BusinessHelper, ByVal valores() As Object) As DataTable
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

    Public Function NuevoTipoIva(ByVal factor As Double) As String
        Dim id As String = NuevoCodigo("I")
        Insertar(New TipoIva(), "IDTipoIva", id, "DescTipoIva", "IVA " & factor, "Factor", factor)
        Return id
    End Function

    Public Function NuevoCliente(ByVal ParamArray columnas() As Object) As String
        Dim id As String = NuevoCodigo("C")
        Dim valores As New List(Of Object)(New Object() {"IDCliente", id, "DescCliente", "Cliente " & id, "IDMoneda", Moneda})
        valores.AddRange(columnas)
        Insertar(New Cliente(), valores.ToArray())
        Return id
    End Function

    Public Function NuevoArticulo(ByVal ParamArray columnas() As Object) As String
        Dim id As String = NuevoCodigo("A")
        Dim valores As New List(Of Object)(New Object() {"IDArticulo", id, "DescArticulo", "Artículo " & id, "IDUDInterna", "UD", "IDUDVenta", "UD"})
        valores.AddRange(columnas)
        Insertar(New Articulo(), valores.ToArray())
        Return id
    End Function

    ''' <summary>A sales invoice of the customer dated today with one line; its line's id.</summary>
    Public Function LineaFacturaVenta(ByVal cliente As String, ByVal articulo As String, ByVal cantidad As Double, ByVal importeA As Double, _
                                      Optional ByVal precioCosteA As Double = 0, Optional ByVal fecha As Date = Nothing) As Integer
        If fecha = Nothing Then fecha = Today
        Dim factura As Integer = NuevoID()
        Insertar(New FacturaVentaCabecera(), "IDFactura", factura, "NFactura", "F" & factura, "FechaFactura", fecha, _
                 "IDCliente", cliente, "IDMoneda", Moneda, "BaseImponibleA", importeA)
        Dim linea As Integer = NuevoID()
        Insertar(New FacturaVentaLinea(), "IDLineaFactura", linea, "IDFactura", factura, "IDArticulo", articulo, "Cantidad", cantidad, _
                 "Importe", importeA, "ImporteA", importeA, "PrecioCosteA", precioCosteA)
        Return linea
    End Function


    ''' <summary>Runs a task of the business (a Shared method marked Task) the way a screen does, through the engine (DataEngine.ExecuteTask): inside a call of the session.</summary>
    Public Function Tarea(ByVal tipo As Type, ByVal metodo As String, ByVal datos As Object) As Object
        Return New DataEngine().ExecuteTask(tipo, metodo, datos)
    End Function

    ''' <summary>Saves a table's changes as they are (BusinessHelper.UpdateTable), inside a call of the session.</summary>
    Public Sub GuardarTabla(ByVal dt As DataTable)
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
    End Sub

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
