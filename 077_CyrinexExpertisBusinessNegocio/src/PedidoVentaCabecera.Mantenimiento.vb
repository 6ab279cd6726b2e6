Partial Public Class PedidoVentaCabecera

#Region " Addnew / Update "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarContador)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroPedido)
    End Sub

    ''' <summary>
    ''' A new sales order (the screen's new record): its id (so that the lines added with it take it),
    ''' today's date, pending, in the company's currency (A) at its rates.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPedido")) = 0 Then data("IDPedido") = AdminData.GetAutoNumeric
        If Length(data("FechaPedido")) = 0 Then data("FechaPedido") = Date.Today
        If Length(data("Estado")) = 0 Then data("Estado") = CInt(enumpvlEstado.pvlPedido)
        If Length(data("IDMoneda")) = 0 Then
            Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
            data("IDMoneda") = monedaA.ID
            data("CambioA") = monedaA.CambioA
            data("CambioB") = monedaA.CambioB
        End If
    End Sub

    ''' <summary>
    ''' A sales order saved for the first time: its id when it has none, and its number from its
    ''' counter (IDContador), else its id.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNumeroPedido(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDPedido")) = 0 Then data("IDPedido") = AdminData.GetAutoNumeric
        If Length(data("IDContador")) > 0 Then
            data("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
        ElseIf Length(data("NPedido")) = 0 Then
            data("NPedido") = CStr(data("IDPedido"))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The purchase orders made from a sales order (IDPedido) of this company for the group's
    ''' companies (the screen's purchase-sale tree, vNegGRPTrazaPVPrincipal): each purchase order
    ''' (IDPCPrincipal, NPCPrincipal, its supplier) and the sales order of the group's company that
    ''' serves it (NPVSecundaria, IDBDSecundaria), by purchase order.
    ''' </summary>
    <Task()> Public Shared Function SeguimientoPedidoCompra(ByVal data As Integer, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("vNegGRPTrazaPVPrincipal", New NumberFilterItem("IDPVPrincipal", data), , "IDPCPrincipal, IDLineaPCPrincipal")
    End Function

End Class
