Partial Public Class Articulo

    ''' <summary>
    ''' Fills a line with the data of its article (IDMaterial, else IDArticulo): its description
    ''' (DescMaterial or DescArticulo, as the line names it), its units (internal, sale, purchase),
    ''' valuation unit, VAT type, accounts (CCVenta, CCCompra), whether it is active and its default
    ''' warehouse (IDAlmacen, with the line's management centre). The same line is returned; a line
    ''' without article is returned as it is, and an article that does not exist is an error.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosArticulo(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider) As IPropertyAccessor
        Dim IDArticulo As String = String.Empty
        If data.ContainsKey("IDMaterial") Then
            IDArticulo = data("IDMaterial") & String.Empty
        ElseIf data.ContainsKey("IDArticulo") Then
            IDArticulo = data("IDArticulo") & String.Empty
        End If
        If Length(IDArticulo) = 0 Then Return data

        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El Artículo | no existe.", Quoted(IDArticulo))
        Dim art As DataRow = dt.Rows(0)

        If data.ContainsKey("IDMaterial") Then
            data("DescMaterial") = art("DescArticulo")
        Else
            data("DescArticulo") = art("DescArticulo")
        End If
        data("IDUDInterna") = art("IDUDInterna")
        data("IDUDVenta") = art("IDUDVenta")
        data("IDUDCompra") = art("IDUDCompra")
        If Nz(art("UDValoracion"), 0) > 0 Then data("UDValoracion") = art("UDValoracion")
        data("IDTipoIva") = art("IDTipoIva")
        data("Activo") = Nz(art("Activo"), False)
        data("CCVenta") = art("CCVenta")
        data("CCCompra") = art("CCCompra")

        Dim alm As New DataArtAlm(IDArticulo)
        If data.ContainsKey("IDCentroGestion") Then alm.IDCentroGestion = data("IDCentroGestion") & String.Empty
        Dim IDAlmacen As String = ProcessServer.ExecuteTask(Of DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, alm, services)
        If Length(IDAlmacen) > 0 Then data("IDAlmacen") = IDAlmacen
        Return data
    End Function

End Class

Partial Public Class Proveedor

    ''' <summary>The row of a supplier; a supplier that does not exist is an error.</summary>
    <Task()> Public Shared Function ValidaProveedor(ByVal IDProveedor As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New Proveedor().SelOnPrimaryKey(IDProveedor)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El Proveedor | no existe.", Quoted(IDProveedor))
        Return dt
    End Function

End Class

Partial Public Class TipoIva

    ''' <summary>
    ''' Whether a VAT type is obsolete (marked Obsoleto in its master), so that no document takes
    ''' it any more. An empty or unknown VAT type is not obsolete.
    ''' </summary>
    <Task()> Public Shared Function ComprobarIVAObsoleto(ByVal IDTipoIva As String, ByVal services As ServiceProvider) As Boolean
        If Length(IDTipoIva) = 0 Then Return False
        Dim dt As DataTable = New TipoIva().SelOnPrimaryKey(IDTipoIva)
        If dt.Rows.Count = 0 Then Return False
        Return Nz(dt.Rows(0)("Obsoleto"), False)
    End Function

End Class
