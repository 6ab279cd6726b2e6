Option Compare Text

Partial Public Class Cobro

    ''' <summary>The split of a cobro (103's frmDesglose): the one to remove and the dues that replace it.</summary>
    <Serializable()> Public Class DataInsertarDesgloseCobro
        Public IDCobroEliminar As Integer
        Public NuevosCobros As DataTable
    End Class

    ''' <summary>
    ''' Splits a cobro into the dues given (their due date, payment method and amounts, in its
    ''' currency and rates): each new cobro keeps the rest of the original (its invoice, party, bank,
    ''' account, situation) under a key of its own, and the original goes, all in one transaction.
    ''' Returns how many cobros were made.
    ''' </summary>
    <Task()> Public Shared Function InsertarDesgloseCobro(ByVal data As DataInsertarDesgloseCobro, ByVal services As ServiceProvider) As Integer
        Dim oCobro As New Cobro
        Dim dtOrigen As DataTable = oCobro.SelOnPrimaryKey(data.IDCobroEliminar)
        If dtOrigen.Rows.Count = 0 Then ApplicationService.GenerateError("El Cobro {0} no existe.", data.IDCobroEliminar)
        Dim drOrigen As DataRow = dtOrigen.Rows(0)

        Dim dtNuevos As DataTable = oCobro.AddNew()
        Dim campos() As String = {"FechaVencimiento", "IDFormaPago", "ImpVencimiento", "ImpVencimientoA", "ImpVencimientoB", "IDMoneda", "CambioA", "CambioB"}
        For Each dr As DataRow In data.NuevosCobros.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim drNuevo As DataRow = dtNuevos.NewRow
            For Each col As DataColumn In dtNuevos.Columns
                If dtOrigen.Columns.Contains(col.ColumnName) Then drNuevo(col.ColumnName) = drOrigen(col.ColumnName)
            Next
            For Each campo As String In campos
                If data.NuevosCobros.Columns.Contains(campo) AndAlso dtNuevos.Columns.Contains(campo) AndAlso Not dr.IsNull(campo) Then drNuevo(campo) = dr(campo)
            Next
            drNuevo("IDCobro") = AdminData.GetAutoNumeric()
            dtNuevos.Rows.Add(drNuevo)
        Next

        AdminData.BeginTx()
        Try
            drOrigen.Delete()
            BusinessHelper.UpdateTable(GetType(Cobro).Name, dtOrigen)
            BusinessHelper.UpdateTable(GetType(Cobro).Name, dtNuevos)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
        Return dtNuevos.Rows.Count
    End Function

End Class
