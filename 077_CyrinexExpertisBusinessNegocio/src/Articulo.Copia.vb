' Copy of an item (004 Articulos: frmGenArticulosCaracts generates one new item per combination of
' characteristic values, each a copy of the item it starts from; the copy dialog FrmCopiaArticulo
' chooses what is copied besides the item itself).
Partial Public Class Articulo

    ''' <summary>What of an item is copied with it (the copy dialog's choices).</summary>
    <Serializable()> Public Class InfoCopiaArticulo
        ''' <summary>Its warehouses (tbArticuloAlmacen), with no stock.</summary>
        Public Almacenes As Boolean = True
        ''' <summary>Its suppliers and their price lines (tbArticuloProveedor, tbArticuloProveedorLinea).</summary>
        Public Proveedores As Boolean = True
        ''' <summary>Its customers and their price lines (tbArticuloCliente, tbArticuloClienteLinea).</summary>
        Public Clientes As Boolean = True
        ''' <summary>Its unit conversions (tbArticuloUnidadAB).</summary>
        Public UnidadesAB As Boolean = True
        ''' <summary>Its components (tbArticuloEstructura).</summary>
        Public Estructura As Boolean = True
        ''' <summary>Its characteristic values, where the copy is not given its own.</summary>
        Public Caracteristicas As Boolean = True
    End Class

    ''' <summary>
    ''' The item copied (IDArticulo), the code and description of the new one, the item it comes
    ''' from (IDArticuloPadre), what else is copied, and the new item's characteristic values (left
    ''' empty: copied from the original when InfoCopiar.Caracteristicas, otherwise none).
    ''' </summary>
    <Serializable()> Partial Public Class DatosArtCopia
        Public IDArticulo As String
        Public IDArticuloNew As String
        Public DescArticulo As String
        Public IDArticuloPadre As String
        Public InfoCopiar As InfoCopiaArticulo
        Public IDCaracteristicaArticulo1 As String
        Public IDCaracteristicaArticulo2 As String
        Public IDCaracteristicaArticulo3 As String
        Public IDCaracteristicaArticulo4 As String
        Public IDCaracteristicaArticulo5 As String
    End Class

    ''' <summary>
    ''' Creates the new item as a copy of IDArticulo (its own validation applies: the code must be new
    ''' and the description given), then copies what InfoCopiar asks for under the new code. Returns
    ''' the new item's code.
    ''' </summary>
    <Task()> Public Shared Function CopiaArticulo(ByVal data As DatosArtCopia, ByVal services As ServiceProvider) As String
        If Length(data.IDArticuloNew) = 0 Then ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        Dim art As New Articulo
        Dim dtOrigen As DataTable = art.SelOnPrimaryKey(data.IDArticulo)
        If dtOrigen.Rows.Count = 0 Then ApplicationService.GenerateError("El Artículo | no existe.", Quoted(data.IDArticulo))
        Dim info As InfoCopiaArticulo = IIf(data.InfoCopiar Is Nothing, New InfoCopiaArticulo, data.InfoCopiar)

        Dim dtNuevo As DataTable = CopiaFilas(dtOrigen, data.IDArticuloNew)
        Dim nuevo As DataRow = dtNuevo.Rows(0)
        If Length(data.DescArticulo) > 0 Then nuevo("DescArticulo") = data.DescArticulo
        If dtNuevo.Columns.Contains("IDArticuloPadre") Then nuevo("IDArticuloPadre") = IIf(Length(data.IDArticuloPadre) > 0, data.IDArticuloPadre, data.IDArticulo)
        Dim caracteristicas() As String = {data.IDCaracteristicaArticulo1, data.IDCaracteristicaArticulo2, data.IDCaracteristicaArticulo3, data.IDCaracteristicaArticulo4, data.IDCaracteristicaArticulo5}
        For i As Integer = 1 To 5
            Dim campo As String = "IDCaracteristicaArticulo" & i
            If Not dtNuevo.Columns.Contains(campo) Then Continue For
            If Length(caracteristicas(i - 1)) > 0 Then
                nuevo(campo) = caracteristicas(i - 1)
            ElseIf Not info.Caracteristicas Then
                nuevo(campo) = DBNull.Value
            End If
        Next
        art.Validate(dtNuevo)
        art.Update(dtNuevo)

        If info.Almacenes Then
            Dim dt As DataTable = CopiaFilas(New ArticuloAlmacen().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew)
            For Each dr As DataRow In dt.Rows
                If dt.Columns.Contains("StockFisico") Then dr("StockFisico") = 0
            Next
            Call New ArticuloAlmacen().Update(dt)
        End If
        If info.Proveedores Then
            Call New ArticuloProveedor().Update(CopiaFilas(New ArticuloProveedor().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew))
            Call New ArticuloProveedorLinea().Update(CopiaFilas(New ArticuloProveedorLinea().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew))
        End If
        If info.Clientes Then
            Call New ArticuloCliente().Update(CopiaFilas(New ArticuloCliente().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew))
            Call New ArticuloClienteLinea().Update(CopiaFilas(New ArticuloClienteLinea().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew))
        End If
        If info.UnidadesAB Then
            Call New ArticuloUnidadAB().Update(CopiaFilas(New ArticuloUnidadAB().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew))
        End If
        If info.Estructura Then
            Call New ArticuloEstructura().Update(CopiaFilas(New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", data.IDArticulo)), data.IDArticuloNew))
        End If
        Return data.IDArticuloNew
    End Function

    ''' <summary>New rows (to be inserted) with the values of the given ones under another item code; the audit fields are left to the update.</summary>
    Private Shared Function CopiaFilas(ByVal origen As DataTable, ByVal idArticuloNuevo As String) As DataTable
        Dim dt As DataTable = origen.Clone
        For Each dc As DataColumn In dt.Columns
            dc.ReadOnly = False
        Next
        For Each dr As DataRow In origen.Rows
            Dim nr As DataRow = dt.NewRow
            nr.ItemArray = dr.ItemArray
            nr("IDArticulo") = idArticuloNuevo
            For Each audi As String In New String() {"FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"}
                If dt.Columns.Contains(audi) Then nr(audi) = DBNull.Value
            Next
            dt.Rows.Add(nr)
        Next
        Return dt
    End Function

End Class
