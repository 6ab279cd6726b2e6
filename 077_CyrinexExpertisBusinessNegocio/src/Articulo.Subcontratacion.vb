' The subcontracting update screen of 004 Articulos (CIActPrecioEstandarSubcProv): it ticks price
' lines of the subcontractors of route operations (tbRutaProveedorLinea, by the key ID of the view
' vFrmCIActualizarPrecioSubcProveedor) and runs one of these tasks over them.
Partial Public Class Articulo

    ''' <summary>
    ''' Prices of the ticked subcontracting lines: raised by Valor per cent (normal), or the price
    ''' typed on the line (actJanto; a line without one keeps its price).
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionPreciosPorSubcProveedor(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf LineasMarcadas, data.IDProcess, services)
        Dim lineas As BusinessHelper = BusinessHelper.CreateBusinessObject("RutaProveedorLinea")
        For Each marca As DataRow In marcas.Rows
            Dim dt As DataTable = lineas.SelOnPrimaryKey(marca("IdEnlace"))
            If dt.Rows.Count = 0 Then Continue For
            Dim linea As DataRow = dt.Rows(0)
            Select Case CType(data.Operacion, enumPrecioSubcProv)
                Case enumPrecioSubcProv.normal
                    linea("Precio") = AplicarPorcentaje(Nz(linea("Precio"), 0), data.Valor)
                Case enumPrecioSubcProv.actJanto
                    If marca.IsNull("CantidadMarca1") Then Continue For
                    linea("Precio") = marca("CantidadMarca1")
                Case Else
                    Continue For
            End Select
            lineas.Update(dt)
        Next
    End Sub

    ''' <summary>
    ''' The ledger account Contable for the route operations (tbRuta.IDCContable) whose
    ''' subcontracting lines are ticked.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContable(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf LineasMarcadas, data.IDProcess, services)
        Dim lineas As BusinessHelper = BusinessHelper.CreateBusinessObject("RutaProveedorLinea")
        Dim rutas As New Ruta
        Dim hechas As New List(Of Integer)
        For Each marca As DataRow In marcas.Rows
            Dim dtLinea As DataTable = lineas.SelOnPrimaryKey(marca("IdEnlace"))
            If dtLinea.Rows.Count = 0 OrElse dtLinea.Rows(0).IsNull("IDRutaOp") Then Continue For
            Dim idRutaOp As Integer = dtLinea.Rows(0)("IDRutaOp")
            If hechas.Contains(idRutaOp) Then Continue For
            hechas.Add(idRutaOp)
            Dim dt As DataTable = rutas.SelOnPrimaryKey(idRutaOp)
            If dt.Rows.Count = 0 Then Continue For
            dt.Rows(0)("IDCContable") = data.Contable
            rutas.Update(dt)
        Next
    End Sub

End Class
