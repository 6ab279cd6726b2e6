Partial Public Class ObraPresupCabecera

#Region " Copia de los conceptos de un trabajo "

    ''' <summary>
    ''' Copies the lines of one kind (material, labour, centres, expenses, other costs, measurements)
    ''' of a budget job (IDTrabajoOrigen) to another job (IDTrabajoDestino of budget IDPresupDestino),
    ''' each with a new id. With IDLineaConcepto, only that line of the source job is copied. The
    ''' lines a percentage surcharge job added (IDTrabajoIncremento) are copied only when the copy
    ''' takes the percentages (CopiarPorcentajes).
    ''' </summary>
    Private Shared Sub CopiarLineasTrabajo(ByVal bh As BusinessHelper, ByVal CampoID As String, ByVal data As dataCopiaConcepto)
        If data.IDTrabajoDestino <= 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoOrigen))
        If data.IDLineaConcepto.HasValue Then f.Add(New NumberFilterItem(CampoID, data.IDLineaConcepto.Value))
        Dim dtOrigen As DataTable = bh.Filter(f)
        If dtOrigen.Rows.Count = 0 Then Exit Sub
        Dim dtDestino As DataTable = bh.AddNew
        For Each drOrigen As DataRow In dtOrigen.Rows
            If Not data.CopiarPorcentajes AndAlso dtOrigen.Columns.Contains("IDTrabajoIncremento") AndAlso Length(drOrigen("IDTrabajoIncremento")) > 0 Then Continue For
            Dim dr As DataRow = dtDestino.NewRow
            For Each dc As DataColumn In dtOrigen.Columns
                If dtDestino.Columns.Contains(dc.ColumnName) Then dr(dc.ColumnName) = drOrigen(dc.ColumnName)
            Next
            dr(CampoID) = AdminData.GetAutoNumeric
            dr("IDPresup") = data.IDPresupDestino
            dr("IDTrabajoPresup") = data.IDTrabajoDestino
            dtDestino.Rows.Add(dr)
        Next
        BusinessHelper.UpdateTable(dtDestino)
    End Sub

    <Task()> Public Shared Sub CopiarMateriales(ByVal data As dataCopiaConcepto, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraPresupMaterial, "IDLineaMaterial", data)
    End Sub

    <Task()> Public Shared Sub CopiarMod(ByVal data As dataCopiaConcepto, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraPresupMOD, "IDLineaMOD", data)
    End Sub

    <Task()> Public Shared Sub CopiarCentro(ByVal data As dataCopiaConcepto, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraPresupCentro, "IDLineaCentro", data)
    End Sub

    <Task()> Public Shared Sub CopiarGasto(ByVal data As dataCopiaConcepto, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraPresupGasto, "IDLineaGasto", data)
    End Sub

    <Task()> Public Shared Sub CopiarVarios(ByVal data As dataCopiaConcepto, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraPresupVarios, "IDLineaVarios", data)
    End Sub

    <Task()> Public Shared Sub CopiarMediciones(ByVal data As dataCopiaConcepto, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraPresupMedicion, "IDMedicion", data)
    End Sub

#End Region

End Class
