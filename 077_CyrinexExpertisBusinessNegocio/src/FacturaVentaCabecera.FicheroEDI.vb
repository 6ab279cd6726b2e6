Partial Public Class FacturaVentaCabecera

    ''' <summary>The invoices (their IDFactura) whose EDI file was written: marked GeneradoFichero.</summary>
    <Task()> Public Shared Sub ActualizarFicheroGeneradoEDI(ByVal data As Object(), ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Length = 0 Then Exit Sub
        Dim dt As DataTable = New FacturaVentaCabecera().Filter(New InListFilterItem("IDFactura", data, FilterType.Numeric))
        For Each dr As DataRow In dt.Rows
            dr("GeneradoFichero") = True
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub
End Class
