Partial Public Class GenerarControlObras

    ''' <summary>
    ''' Builds a material control row (actual consumption) from a purchase delivery note line of a
    ''' project, the way expenses and other costs are built: the project, job and planned material
    ''' line it was bought for (IDLineaPadre), the article and its description, warehouse, the
    ''' quantity served at the line's unit cost (its amount over the quantity) and its amount, the
    ''' note's date and line, billable, and still to move out of stock. The row is returned without
    ''' being added to dtMaterialControl.
    ''' </summary>
    <Task()> Public Shared Function NuevaLineaControlMaterial(ByVal drLinea As DataRow, ByVal services As ServiceProvider) As DataRow
        Dim dtMaterial As DataTable = New ObraMaterialControl().AddNew
        Dim drMaterial As DataRow = dtMaterial.NewRow

        drMaterial("IDLineaMaterialControl") = AdminData.GetAutoNumeric
        drMaterial("IDObra") = drLinea("IDObra")
        drMaterial("IDTrabajo") = drLinea("IDTrabajo")
        drMaterial("IDLineaMaterial") = drLinea("IDLineaPadre")
        drMaterial("IDMaterial") = drLinea("IDArticulo")
        drMaterial("DescMaterial") = drLinea("DescArticulo")
        drMaterial("IDAlmacen") = drLinea("IDAlmacen")
        Dim cantidad As Double = Nz(drLinea("QServida"), 0)
        drMaterial("QReal") = cantidad
        drMaterial("ImpRealMatA") = Nz(drLinea("ImporteA"), 0)
        If cantidad <> 0 Then drMaterial("PrecioRealMatA") = Nz(drLinea("ImporteA"), 0) / cantidad
        drMaterial("IDLineaAlbaran") = drLinea("IDLineaAlbaran")
        drMaterial("Fecha") = drLinea("FechaAlbaran")
        drMaterial("Facturable") = True
        drMaterial("Actualizado") = enumomcActualizado.NoActualizado

        Return drMaterial
    End Function

End Class
