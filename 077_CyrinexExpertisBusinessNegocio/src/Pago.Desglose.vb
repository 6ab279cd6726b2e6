Option Compare Text

Partial Public Class Pago

    ''' <summary>The split of a pago (103's frmDesglose): the one to remove and the dues that replace it.</summary>
    <Serializable()> Public Class DataInsertarDesglosePago
        Public IDPagoEliminar As Integer
        Public NuevosPagos As DataTable
    End Class

    ''' <summary>
    ''' Splits a pago into the dues given (their due date, payment method and amounts, in its
    ''' currency and rates): each new pago keeps the rest of the original (its invoice, party, bank,
    ''' account, situation) under a key of its own, and the original goes, all in one transaction.
    ''' Returns how many pagos were made.
    ''' </summary>
    <Task()> Public Shared Function InsertarDesglosePago(ByVal data As DataInsertarDesglosePago, ByVal services As ServiceProvider) As Integer
        Dim oPago As New Pago
        Dim dtOrigen As DataTable = oPago.SelOnPrimaryKey(data.IDPagoEliminar)
        If dtOrigen.Rows.Count = 0 Then ApplicationService.GenerateError("El Pago {0} no existe.", data.IDPagoEliminar)
        Dim drOrigen As DataRow = dtOrigen.Rows(0)

        Dim dtNuevos As DataTable = oPago.AddNew()
        Dim campos() As String = {"FechaVencimiento", "IDFormaPago", "ImpVencimiento", "ImpVencimientoA", "ImpVencimientoB", "IDMoneda", "CambioA", "CambioB"}
        For Each dr As DataRow In data.NuevosPagos.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim drNuevo As DataRow = dtNuevos.NewRow
            For Each col As DataColumn In dtNuevos.Columns
                If dtOrigen.Columns.Contains(col.ColumnName) Then drNuevo(col.ColumnName) = drOrigen(col.ColumnName)
            Next
            For Each campo As String In campos
                If data.NuevosPagos.Columns.Contains(campo) AndAlso dtNuevos.Columns.Contains(campo) AndAlso Not dr.IsNull(campo) Then drNuevo(campo) = dr(campo)
            Next
            drNuevo("IDPago") = AdminData.GetAutoNumeric()
            dtNuevos.Rows.Add(drNuevo)
        Next

        AdminData.BeginTx()
        Try
            drOrigen.Delete()
            BusinessHelper.UpdateTable(GetType(Pago).Name, dtOrigen)
            BusinessHelper.UpdateTable(GetType(Pago).Name, dtNuevos)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
        Return dtNuevos.Rows.Count
    End Function

End Class
