Partial Public Class DatosEmpresa

    ''' <summary>
    ''' The company's details (its one row of tbDatosEmpresa) as a DatosEmpresaInfo; empty fields
    ''' when the company has no row yet.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosEmpresa(ByVal data As Object, ByVal services As ServiceProvider) As DatosEmpresaInfo
        Dim info As New DatosEmpresaInfo
        Dim dt As DataTable = New DatosEmpresa().Filter()
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            info.IDEmpresa = dr("IDEmpresa") & String.Empty
            info.DescEmpresa = dr("DescEmpresa") & String.Empty
            info.RazonSocial = dr("RazonSocial") & String.Empty
            info.CIF = dr("CIF") & String.Empty
            info.Direccion = dr("Direccion") & String.Empty
            info.CodPostal = dr("CodPostal") & String.Empty
            info.Poblacion = dr("Poblacion") & String.Empty
            info.Provincia = dr("Provincia") & String.Empty
            info.IDPais = dr("IDPais") & String.Empty
        End If
        Return info
    End Function

End Class
