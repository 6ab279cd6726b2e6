Partial Public Class AlbaranVentaCabecera

    ''' <summary>A delivered-goods statistic by months (142 EstadisticaAVAnos): its select, field totalled, filters, year, grouping and order.</summary>
    <Serializable()> Public Class DataEstadisticaCantidadesMeses
        Public CampoSelect As String
        Public CampoATotalizar As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDArticulo As String
        Public IDCliente As String
        Public IDGrupoCliente As String
        Public IDTipoAlbaran As String
        Public IDMercado As String
        Public Provincia As String
        Public IDZona As String
        Public IDPais As String
        Public Facturable As Integer
        Public CEE As Integer
        Public Extranjero As Integer
        Public Año As Integer
        Public EmpresaGrupo As enumBoolean
        Public GroupBy As String
        Public OrderBy As String

        Public Sub New(ByVal CampoSelect As String, ByVal CampoATotalizar As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDArticulo As String, _
                       ByVal IDCliente As String, ByVal IDGrupoCliente As String, ByVal IDTipoAlbaran As String, ByVal IDMercado As String, ByVal Provincia As String, _
                       ByVal IDZona As String, ByVal IDPais As String, ByVal Facturable As Object, ByVal CEE As Object, ByVal Extranjero As Object, _
                       ByVal Año As Integer, ByVal EmpresaGrupo As enumBoolean, ByVal GroupBy As String, ByVal OrderBy As String)
            Me.CampoSelect = CampoSelect
            Me.CampoATotalizar = CampoATotalizar
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDArticulo = IDArticulo
            Me.IDCliente = IDCliente
            Me.IDGrupoCliente = IDGrupoCliente
            Me.IDTipoAlbaran = IDTipoAlbaran
            Me.IDMercado = IDMercado
            Me.Provincia = Provincia
            Me.IDZona = IDZona
            Me.IDPais = IDPais
            Me.Facturable = CInt(Nz(Facturable, enumBoolean.NoInicializado))
            Me.CEE = CInt(Nz(CEE, enumBoolean.NoInicializado))
            Me.Extranjero = CInt(Nz(Extranjero, enumBoolean.NoInicializado))
            Me.Año = Año
            Me.EmpresaGrupo = EmpresaGrupo
            Me.GroupBy = GroupBy
            Me.OrderBy = OrderBy
        End Sub
    End Class

    ''' <summary>
    ''' What was delivered in a year, by month, on the sales delivery notes' lines
    ''' (tbAlbaranVentaLinea, dated by FechaAlbaran); the note's type narrows it, and whether that
    ''' type is invoiceable (Facturable).
    ''' </summary>
    <Task()> Public Shared Function ObtenerEstadisticaCantidadesMeses(ByVal data As DataEstadisticaCantidadesMeses, ByVal services As ServiceProvider) As DataTable
        Dim f As Filter = EstadisticaVenta.Filtros(data.IDTipo, data.IDFamilia, Nothing, data.IDArticulo, data.IDCliente, data.IDGrupoCliente, data.IDMercado, data.Provincia, data.IDZona, data.IDPais, data.CEE, data.Extranjero, data.EmpresaGrupo)
        If Length(data.IDTipoAlbaran) > 0 Then f.Add(New StringFilterItem("tbAlbaranVentaCabecera.IDTipoAlbaran", data.IDTipoAlbaran))
        If data.Facturable <> CInt(enumBoolean.NoInicializado) Then f.Add(New BooleanFilterItem("tbMaestroTipoAlbaran.Facturable", data.Facturable = CInt(enumBoolean.Si)))
        Return EstadisticaVenta.PorMeses("tbAlbaranVentaLinea", "tbAlbaranVentaCabecera", "IDAlbaran", "FechaAlbaran", data.CampoSelect, data.CampoATotalizar, f, New Integer() {data.Año}, data.GroupBy, data.OrderBy, _
                                         " LEFT JOIN tbMaestroTipoAlbaran ON tbMaestroTipoAlbaran.IDTipoAlbaran = tbAlbaranVentaCabecera.IDTipoAlbaran")
    End Function

    ''' <summary>The report types of the sales statistics (EstadisticaVenta.Tipos).</summary>
    <Task()> Public Shared Function ObtenerEstadisticaAVTipos(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return EstadisticaVenta.Tipos()
    End Function

End Class
