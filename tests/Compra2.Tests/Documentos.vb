''' <summary>
''' The purchase documents the tests of the flow start from (each test makes its own, so runs do not
''' meet): an order of a supplier with one line, written through the entities of 077; the processes
''' run as the screens run them.
''' </summary>
Public Module Documentos

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>A purchase order of the supplier with one line of the article (to its warehouse, in the unit, at the price); the line's key.</summary>
    Public Function NuevoPedido(ByVal proveedor As String, ByVal articulo As String, ByVal almacen As String, ByVal unidad As String, ByVal cantidad As Double, ByVal precio As Double) As Integer
        Dim idPedido As Integer = NuevoID()
        Dim cab As New PedidoCompraCabecera
        Dim dt As DataTable = cab.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDPedido") = idPedido : dr("NPedido") = "PT-" & idPedido : dr("FechaPedido") = Today
        dr("IDProveedor") = proveedor : dr("IDMoneda") = "EUR" : dr("CambioA") = 1 : dr("CambioB") = 1 : dr("Estado") = 0
        dt.Rows.Add(dr)
        cab.Update(dt)
        Dim idLinea As Integer = NuevoID()
        Dim lin As New PedidoCompraLinea
        Dim dtl As DataTable = lin.AddNew()
        Dim drl As DataRow = dtl.NewRow()
        drl("IDLineaPedido") = idLinea : drl("IDPedido") = idPedido : drl("IDArticulo") = articulo : drl("DescArticulo") = articulo
        drl("IDAlmacen") = almacen : drl("IDUdMedida") = unidad : drl("QPedida") = cantidad : drl("QServida") = 0
        drl("Precio") = precio : drl("Dto1") = 0 : drl("Dto2") = 0 : drl("Dto3") = 0 : drl("UdValoracion") = 1
        drl("Importe") = cantidad * precio : drl("ImporteA") = cantidad * precio : drl("ImporteB") = cantidad * precio : drl("Estado") = CInt(enumpclEstado.pclpedido)
        dtl.Rows.Add(drl)
        lin.Update(dtl)
        Return idLinea
    End Function

    ''' <summary>Receives order lines (line, quantity pairs) as the order receipt screen does; the log.</summary>
    Public Function Recibir(ByVal ParamArray lineas() As Object) As AlbaranLogProcess
        Dim infos As New List(Of CrearAlbaranCompraInfo)
        For i As Integer = 0 To lineas.Length - 1 Step 2
            infos.Add(New CrearAlbaranCompraInfo(CInt(lineas(i)), CDbl(lineas(i + 1))))
        Next
        Return New DataEngine().RunProcess(GetType(PrcAlbaranarPedCompra), New DataPrcAlbaranarPedCompra(infos.ToArray(), Nothing, #6/15/2026#, Nothing))
    End Function

    Public Function StockFisico(ByVal articulo As String, ByVal almacen As String) As Double
        Dim dt As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(articulo, almacen)
        If dt.Rows.Count = 0 Then Return 0
        Return CDbl(Nz(dt.Rows(0)("StockFisico"), 0))
    End Function

    ''' <summary>
    ''' Runs test code inside one call of the session, as a task the screens run on the server does
    ''' (DataEngine.ExecuteTask): the tasks it calls reach the data layer and share one ServiceProvider.
    ''' </summary>
    Public Function EnLlamada(Of T)(ByVal f As Func(Of ServiceProvider, T)) As T
        Return CType(New DataEngine().ExecuteTask(GetType(Llamada), "Ejecutar", New Func(Of ServiceProvider, Object)(Function(s) f(s))), T)
    End Function

    ''' <summary>Runs one task inside a call of the session (see EnLlamada).</summary>
    Public Function Tarea(Of TIn, TOut)(ByVal t As BusinessProcesses.Task(Of TIn, TOut), ByVal data As TIn) As TOut
        Return EnLlamada(Function(s) ProcessServer.ExecuteTask(Of TIn, TOut)(t, data, s))
    End Function

End Module

''' <summary>The task EnLlamada runs: the test code it is given.</summary>
Public Class Llamada
    <TaskAttribute()> Public Shared Function Ejecutar(ByVal f As Func(Of ServiceProvider, Object), ByVal services As ServiceProvider) As Object
        Return f(services)
    End Function
End Class
