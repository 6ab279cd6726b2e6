Partial Public Class AlbaranCompraCabecera

    ''' <summary>A received-goods statistic by months (215 CIPorAnos): its select, field totalled, filters, year, grouping and order.</summary>
    <Serializable()> Public Class DataEstadisticaCantidadMeses
        Public CampoSelect As String
        Public CampoATotalizar As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDArticulo As String
        Public IDProveedor As String
        Public Provincia As String
        Public IDZona As String
        Public IDMercado As String
        Public IDPais As String
        Public CEE As Integer
        Public Extranjero As Integer
        Public Año As Integer
        Public EmpresaGrupo As Integer
        Public GroupBy As String
        Public OrderBy As String

        Public Sub New(ByVal CampoSelect As String, ByVal CampoATotalizar As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDArticulo As String, _
                       ByVal IDProveedor As String, ByVal Provincia As String, ByVal IDZona As String, ByVal IDMercado As String, ByVal IDPais As String, _
                       ByVal CEE As Integer, ByVal Extranjero As Integer, ByVal Año As Integer, ByVal EmpresaGrupo As Integer, ByVal GroupBy As String, ByVal OrderBy As String)
            Me.CampoSelect = CampoSelect
            Me.CampoATotalizar = CampoATotalizar
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDArticulo = IDArticulo
            Me.IDProveedor = IDProveedor
            Me.Provincia = Provincia
            Me.IDZona = IDZona
            Me.IDMercado = IDMercado
            Me.IDPais = IDPais
            Me.CEE = CEE
            Me.Extranjero = Extranjero
            Me.Año = Año
            Me.EmpresaGrupo = EmpresaGrupo
            Me.GroupBy = GroupBy
            Me.OrderBy = OrderBy
        End Sub
    End Class

    ''' <summary>What was received in a year, by month, on the purchase delivery notes' lines (tbAlbaranCompraLinea, dated by FechaAlbaran).</summary>
    <Task()> Public Shared Function ObtenerEstadisticaCantidadesMeses(ByVal data As DataEstadisticaCantidadMeses, ByVal services As ServiceProvider) As DataTable
        Dim f As Filter = EstadisticaCompra.Filtros(data.IDTipo, data.IDFamilia, data.IDArticulo, data.IDProveedor, data.Provincia, data.IDZona, data.IDMercado, data.IDPais, data.CEE, data.Extranjero, data.EmpresaGrupo)
        Return EstadisticaCompra.PorMeses("tbAlbaranCompraLinea", "tbAlbaranCompraCabecera", "IDAlbaran", "FechaAlbaran", data.CampoSelect, data.CampoATotalizar, f, New Integer() {data.Año}, data.GroupBy, data.OrderBy)
    End Function

    ''' <summary>The report types of the received-goods statistics (EstadisticaCompra.Tipos).</summary>
    <Task()> Public Shared Function ObtenerEstadisticaACTipos(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return EstadisticaCompra.Tipos()
    End Function

End Class
