''' <summary>
''' The risk analysis process of 115's CIBloqueoCltes (with rental management): the screen computes
''' the analysis of the customers the user checks (rental invoicing's risk per customer) and this
''' class stores it in place of what those customers had, stamped with the run's date.
''' </summary>
Partial Public Class ClienteAnalisisRiesgo

    ''' <summary>The customers the process ran for (DtRegistro, their IDCliente) and their new analysis rows (DtRiesgo).</summary>
    <Serializable()> Public Class DataCambioRegistro
        Public DtRegistro As DataTable
        Public DtRiesgo As DataTable
    End Class

    ''' <summary>
    ''' The date and time of the last run of the process: the latest FechaUltimaActualizacionProceso
    ''' of the stored analysis; Date.MinValue (no ticks) when it never ran.
    ''' </summary>
    <Task()> Public Shared Function ObtenerFechaUltimaActualizacionProceso(ByVal data As Object, ByVal services As ServiceProvider) As DateTime
        Dim dt As DataTable = New ClienteAnalisisRiesgo().Filter(New IsNullFilterItem("FechaUltimaActualizacionProceso", False), "FechaUltimaActualizacionProceso DESC")
        If dt.Rows.Count = 0 Then Return DateTime.MinValue
        Return CDate(dt.Rows(0)("FechaUltimaActualizacionProceso"))
    End Function

    ''' <summary>
    ''' Replaces the analysis of the customers the process ran for: the rows stored for each customer
    ''' of DtRegistro or DtRiesgo are deleted, and the rows of DtRiesgo are stored (one per customer,
    ''' the last one given).
    ''' </summary>
    <Task()> Public Shared Sub CambioRegistros(ByVal data As DataCambioRegistro, ByVal services As ServiceProvider)
        Dim clientes As New List(Of String)
        For Each dt As DataTable In New DataTable() {data.DtRegistro, data.DtRiesgo}
            If dt Is Nothing OrElse Not dt.Columns.Contains("IDCliente") Then Continue For
            For Each dr As DataRow In dt.Rows
                If dr.RowState = DataRowState.Deleted Then Continue For
                Dim id As String = Nz(dr("IDCliente"), String.Empty)
                If Length(id) > 0 AndAlso Not clientes.Contains(id) Then clientes.Add(id)
            Next
        Next
        If clientes.Count = 0 Then Exit Sub

        Dim car As New ClienteAnalisisRiesgo
        Dim f As New Filter(FilterUnionOperator.Or)
        For Each id As String In clientes
            f.Add(New StringFilterItem("IDCliente", id))
        Next
        Dim dtAnterior As DataTable = car.Filter(f)
        If dtAnterior.Rows.Count > 0 Then car.Delete(dtAnterior)

        If data.DtRiesgo Is Nothing OrElse data.DtRiesgo.Rows.Count = 0 Then Exit Sub
        Dim dtNuevo As DataTable = car.AddNew()
        Dim porCliente As New Dictionary(Of String, DataRow)
        For Each dr As DataRow In data.DtRiesgo.Rows
            If dr.RowState = DataRowState.Deleted OrElse Length(dr("IDCliente")) = 0 Then Continue For
            Dim nueva As DataRow = Nothing
            If Not porCliente.TryGetValue(CStr(dr("IDCliente")), nueva) Then
                nueva = dtNuevo.NewRow
                dtNuevo.Rows.Add(nueva)
                porCliente(CStr(dr("IDCliente"))) = nueva
            End If
            For Each dc As DataColumn In data.DtRiesgo.Columns
                If dtNuevo.Columns.Contains(dc.ColumnName) Then nueva(dc.ColumnName) = dr(dc)
            Next
        Next
        car.Update(dtNuevo)
    End Sub

End Class
