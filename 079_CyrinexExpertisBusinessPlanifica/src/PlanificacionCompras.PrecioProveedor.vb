Partial Public Class PlanificacionCompras

    ''' <summary>
    ''' What an article costs from a supplier for a quantity, as the purchase planning proposes it
    ''' (048): the supplier's reference and name, the price of its tariff for the quantity
    ''' (ProcesoCompra.TarifaCompra), its purchase unit and the factor from that unit to the
    ''' article's internal unit (none when the pair is not defined). No supplier: price 0.
    ''' </summary>
    <Task()> Public Shared Function ObtenerArtProvPrecio(ByVal data As DataObtenerArtProvPrecio, ByVal services As ServiceProvider) As StArtProv
        Dim st As New StArtProv
        If Length(data.IDArticulo) = 0 OrElse Length(data.IDProveedor) = 0 Then Return st
        Dim ap As ArticuloProveedorInfo = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))().GetEntity(data.IDProveedor, data.IDArticulo)
        st.StrRefProv = ap.RefProveedor
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(data.IDProveedor)
        If dtProv.Rows.Count > 0 Then st.StrDescProv = dtProv.Rows(0)("DescProveedor") & String.Empty
        Dim t As DataTarifaCompra = ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, _
                                        New DataCalculoTarifaCompra(data.IDArticulo, data.IDProveedor, data.Cantidad), services)
        st.DblPrecio = t.Precio
        st.IDUDCompra = t.IDUDCompra
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.IDArticulo)
        If Length(st.IDUDCompra) > 0 AndAlso Length(art.IDUDInterna) > 0 Then
            Dim f As Double = ProcessServer.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, _
                                  New Articulo.DataFactorDobleUnidad(data.IDArticulo, st.IDUDCompra, art.IDUDInterna), services)
            If f > 0 Then st.Factor = f
        End If
        Return st
    End Function

End Class
