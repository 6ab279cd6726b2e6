Partial Public Class ArticuloEstructura

    ''' <summary>Marks the item's structure IDEstructura as its main one (Principal) and the item's other structures as not main.</summary>
    <Task()> Public Shared Sub EstablecerEstructuraPpal(ByVal data As Estructura.DatosElimComp, ByVal services As ServiceProvider)
        Dim dt As DataTable = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", data.IDArticulo))
        For Each dr As DataRow In dt.Rows
            dr("Principal") = (dr("IDEstructura") & String.Empty = data.IDEstructura)
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(ArticuloEstructura).Name, dt)
    End Sub

    ''' <summary>Deletes the item's structure IDEstructura: its component lines (tbEstructura) and the structure itself.</summary>
    <Task()> Public Shared Sub EliminarEstructura(ByVal data As Estructura.DatosElimComp, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
        Dim dtComp As DataTable = New Estructura().Filter(f)
        For Each dr As DataRow In dtComp.Rows
            dr.Delete()
        Next
        If dtComp.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(Estructura).Name, dtComp)
        Dim dt As DataTable = New ArticuloEstructura().Filter(f)
        For Each dr As DataRow In dt.Rows
            dr.Delete()
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(ArticuloEstructura).Name, dt)
    End Sub

    ''' <summary>
    ''' Copies the source item's structure to the destination item, under IDEstructuraDestino (empty:
    ''' the source structure's ID): the source's rows of that structure (tbArticuloEstructura, main
    ''' when the item has no main structure yet) that the destination structure does not hold, then the structure's
    ''' component lines it does not hold (Estructura.CopiarComponenteInfo).
    ''' </summary>
    <Task()> Public Shared Sub CopiarEstructura(ByVal data As CopiarComponentesInfo, ByVal services As ServiceProvider)
        If Length(data.IDEstructuraDestino) = 0 Then data.IDEstructuraDestino = data.IDEstructuraOrigen
        Dim oAE As New ArticuloEstructura
        Dim fOrig As New Filter
        fOrig.Add(New StringFilterItem("IDArticulo", data.IDArticuloOrigen))
        fOrig.Add(New StringFilterItem("IDEstructura", data.IDEstructuraOrigen))
        Dim dtOrig As DataTable = oAE.Filter(fOrig)
        Dim dtDestino As DataTable = oAE.Filter(New StringFilterItem("IDArticulo", data.IDArticuloDestino))
        Dim principal As Boolean = (dtDestino.Select("Principal = True").Length = 0)
        Dim dtNew As DataTable = oAE.AddNew()
        For Each o As DataRow In dtOrig.Rows
            If o("IDComponente") & String.Empty = data.IDArticuloDestino Then Continue For
            If dtDestino.Select("IDEstructura = '" & data.IDEstructuraDestino.Replace("'", "''") & "' AND IDComponente = '" & (o("IDComponente") & String.Empty).Replace("'", "''") & "'").Length > 0 Then Continue For
            Dim dr As DataRow = dtNew.NewRow
            For Each col As DataColumn In dtOrig.Columns
                If dtNew.Columns.Contains(col.ColumnName) Then dr(col.ColumnName) = o(col)
            Next
            dr("IDArticulo") = data.IDArticuloDestino
            dr("IDEstructura") = data.IDEstructuraDestino
            dr("Principal") = principal
            dtNew.Rows.Add(dr)
        Next
        If dtNew.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(ArticuloEstructura).Name, dtNew)
        data.EsComponente = False
        Estructura.CopiarComponenteInfo(data, services)
    End Sub

End Class
