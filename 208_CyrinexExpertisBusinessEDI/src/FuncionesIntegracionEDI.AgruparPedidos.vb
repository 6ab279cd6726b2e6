Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class FuncionesIntegracionEDI

    ''' <summary>
    ''' The EDI orders chosen (their IDPedidoEDI) grouped for the integration: an order linked to a
    ''' delivery programme (IDPrograma) or open (PedidoAbierto) goes to the programmes, any other to
    ''' the sales orders. An order whose customer checks its EDI (VerificarEDI) and whose last
    ''' delivery note or quantity does not match Expertis' is left out and logged as an error. All
    ''' the headers taken are kept as the process' List(Of ComercialCab) for the tasks after it.
    ''' </summary>
    <Task()> Public Shared Function AgruparPedidosEDI(ByVal pedidos As List(Of Integer), ByVal services As ServiceProvider) As DatosProcesoIntegracionEDI
        Dim datos As New DatosProcesoIntegracionEDI
        Dim cabeceras As New List(Of ComercialCab)
        Dim log As LogProcessEDI = services.GetService(Of LogProcessEDI)()
        If Not pedidos Is Nothing Then
            Dim oCab As New EDIPedidoVentaCabecera
            For Each id As Integer In pedidos
                Dim dt As DataTable = oCab.SelOnPrimaryKey(id)
                If dt.Rows.Count = 0 Then Continue For
                Dim dr As DataRow = dt.Rows(0)
                If Not ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf ValidarVerificacionEDI, dr, services) Then
                    If Not log Is Nothing Then
                        Dim li As New LogProcessEDIItem
                        li.ID = CStr(id)
                        li.EsError = True
                        li.Texto = String.Format("El pedido EDI {0} del cliente {1} no coincide con el último albarán o la cantidad acumulada de Expertis.", dr("PedidoCliente") & String.Empty, dr("IDCliente") & String.Empty)
                        log.LogProcessItems.Add(li)
                    End If
                    Continue For
                End If
                If Length(dr("IDPrograma")) > 0 OrElse Length(dr("PedidoAbierto")) > 0 Then
                    Dim p As New ProgramaCabEDI(dr)
                    datos.ProgramasEDI.Add(p)
                    cabeceras.Add(p)
                Else
                    Dim p As New PedCabEDI(dr)
                    datos.PedidosEDI.Add(p)
                    cabeceras.Add(p)
                End If
            Next
        End If
        services.RegisterService(cabeceras)
        Return datos
    End Function

End Class
