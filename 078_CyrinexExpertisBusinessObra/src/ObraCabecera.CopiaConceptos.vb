Partial Public Class ObraCabecera

#Region " Copia de los conceptos de un trabajo "

    ''' <summary>
    ''' Copies the lines of one kind (material, labour, centres, expenses, other costs, measurements)
    ''' of a project job (IDTrabajoOrigen) to another job (IDTrabajoDestino of project IDObraDestino):
    ''' each line gets a new id and the destination's project and job, and it is billable as the
    ''' copy says. What the source line has actually consumed or billed (the real amounts and
    ''' quantities, its links to the control lines) stays behind, so the copy starts as a plan.
    ''' </summary>
    Private Shared Sub CopiarLineasTrabajo(ByVal bh As BusinessHelper, ByVal CampoID As String, ByVal data As dataCopiaConceptoObra)
        If data.IDTrabajoDestino <= 0 Then Exit Sub
        Dim dtOrigen As DataTable = bh.Filter(New NumberFilterItem("IDTrabajo", data.IDTrabajoOrigen))
        If dtOrigen.Rows.Count = 0 Then Exit Sub
        Dim dtDestino As DataTable = bh.AddNew
        For Each drOrigen As DataRow In dtOrigen.Rows
            Dim dr As DataRow = dtDestino.NewRow
            For Each dc As DataColumn In dtOrigen.Columns
                If Not dtDestino.Columns.Contains(dc.ColumnName) Then Continue For
                If NoSeCopia(dc.ColumnName) Then Continue For
                dr(dc.ColumnName) = drOrigen(dc.ColumnName)
            Next
            dr(CampoID) = AdminData.GetAutoNumeric
            dr("IDObra") = data.IDObraDestino
            dr("IDTrabajo") = data.IDTrabajoDestino
            If dtDestino.Columns.Contains("Facturable") Then dr("Facturable") = data.Facturable
            dtDestino.Rows.Add(dr)
        Next
        BusinessHelper.UpdateTable(dtDestino)
    End Sub

    ''' <summary>Columns of what a line has really consumed, certified or billed, which a copied line does not take.</summary>
    Private Shared Function NoSeCopia(ByVal Columna As String) As Boolean
        Dim c As String = Columna.ToUpperInvariant()
        Return c.StartsWith("IMPREAL") OrElse c.StartsWith("QREAL") OrElse c.StartsWith("HORASREAL") OrElse c.StartsWith("TASAREAL") _
               OrElse c.StartsWith("PRECIOREAL") OrElse c = "QCERTIFICADA" OrElse c = "FACTURADO" OrElse c = "QFACTURADA" _
               OrElse c = "IDLINEAPADRE" OrElse c = "ESTADO"
    End Function

    <Task()> Public Shared Sub CopiarMateriales(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraMaterial, "IDLineaMaterial", data)
    End Sub

    <Task()> Public Shared Sub CopiarMod(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraMOD, "IDLineaMOD", data)
    End Sub

    <Task()> Public Shared Sub CopiarCentro(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraCentro, "IDLineaCentro", data)
    End Sub

    <Task()> Public Shared Sub CopiarGasto(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraGasto, "IDLineaGasto", data)
    End Sub

    <Task()> Public Shared Sub CopiarVarios(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraVarios, "IDLineaVarios", data)
    End Sub

    <Task()> Public Shared Sub CopiarMediciones(ByVal data As dataCopiaConceptoObra, ByVal services As ServiceProvider)
        CopiarLineasTrabajo(New ObraMedicion, "IDLineaMedicion", data)
    End Sub

#End Region

End Class
