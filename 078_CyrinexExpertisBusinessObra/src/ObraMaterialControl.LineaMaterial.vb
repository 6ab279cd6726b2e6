Partial Public Class ObraMaterialControl

    ''' <summary>
    ''' Ties a material control line (actual consumption) to the planned material line it consumes
    ''' (tbObraMaterial): the one it names (IDLineaMaterial), else the first planned line of its job
    ''' with its material. The control line takes from it the planned line's id, the description, the
    ''' warehouse when it has none, the sale price and discounts and whether it is billable. A line
    ''' without a matching planned line keeps what it has.
    ''' </summary>
    <Task()> Public Shared Sub GetDatosObraMaterial(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        Dim f As New Filter
        If Length(data("IDLineaMaterial")) > 0 Then
            f.Add(New NumberFilterItem("IDLineaMaterial", data("IDLineaMaterial")))
        ElseIf Length(data("IDTrabajo")) > 0 AndAlso Length(data("IDMaterial")) > 0 Then
            f.Add(New NumberFilterItem("IDTrabajo", data("IDTrabajo")))
            f.Add(New StringFilterItem("IDMaterial", data("IDMaterial")))
        Else
            Exit Sub
        End If
        Dim dt As DataTable = New ObraMaterial().Filter(f, "IDLineaMaterial")
        If dt.Rows.Count = 0 Then Exit Sub

        Dim info As New DatosObraMaterial(CInt(dt.Rows(0)("IDLineaMaterial")))
        info.IDTrabajo = Nz(dt.Rows(0)("IDTrabajo"), 0)
        info.IDMaterial = dt.Rows(0)("IDMaterial") & String.Empty
        info.DescMaterial = dt.Rows(0)("DescMaterial") & String.Empty
        info.IDAlmacen = dt.Rows(0)("IDAlmacen") & String.Empty
        info.PrecioVentaA = Nz(dt.Rows(0)("PrecioVentaA"), 0)
        info.DtoVenta1 = Nz(dt.Rows(0)("DtoVenta1"), 0)
        info.DtoVenta2 = Nz(dt.Rows(0)("DtoVenta2"), 0)
        info.DtoVenta3 = Nz(dt.Rows(0)("DtoVenta3"), 0)
        info.Facturable = Nz(dt.Rows(0)("Facturable"), False)

        data("IDLineaMaterial") = info.IDLineaMaterial.Value
        If Length(data("IDMaterial")) = 0 Then data("IDMaterial") = info.IDMaterial
        data("DescMaterial") = info.DescMaterial
        If Length(data("IDAlmacen")) = 0 AndAlso Length(info.IDAlmacen) > 0 Then data("IDAlmacen") = info.IDAlmacen
        data("PrecioVentaA") = info.PrecioVentaA
        data("DtoVenta1") = info.DtoVenta1
        data("DtoVenta2") = info.DtoVenta2
        data("DtoVenta3") = info.DtoVenta3
        data("Facturable") = info.Facturable
    End Sub

    ''' <summary>
    ''' A control line that names a planned material line takes that line's data
    ''' (GetDatosObraMaterial) and its cost price, and its amounts are worked out again.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDLineaMaterial(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetDatosObraMaterial, data.Current, services)
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetTarifaCosteArticulo, data.Current, services)
        Dim dataImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumControl)
        ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, dataImporte, services)
    End Sub

End Class
