Partial Public Class FacturaCompraCabecera

    ''' <summary>An invoiced-purchases statistic by months (215 EstadisticaFCAnos): its select, field totalled, filters, the year and the year compared (0: none), grouping and order.</summary>
    <Serializable()> Public Class DataEstadisticaCantidadesMeses
        Public CampoSelect As String
        Public CampoATotalizar As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDArticulo As String
        Public IDProveedor As String
        Public IDMercado As String
        Public Provincia As String
        Public IDZona As String
        Public IDPais As String
        Public CEE As enumBoolean
        Public Extranjero As enumBoolean
        Public Año1 As Integer
        Public Año2 As Integer
        Public EmpresaGrupo As enumBoolean
        Public GroupBy As String
        Public OrderBy As String

        Public Sub New(ByVal CampoSelect As String, ByVal CampoATotalizar As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDArticulo As String, _
                       ByVal IDProveedor As String, ByVal IDMercado As String, ByVal Provincia As String, ByVal IDZona As String, ByVal IDPais As String, _
                       ByVal CEE As enumBoolean, ByVal Extranjero As enumBoolean, ByVal Año1 As Integer, ByVal Año2 As Integer, ByVal EmpresaGrupo As enumBoolean, _
                       ByVal GroupBy As String, ByVal OrderBy As String)
            Me.CampoSelect = CampoSelect
            Me.CampoATotalizar = CampoATotalizar
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDArticulo = IDArticulo
            Me.IDProveedor = IDProveedor
            Me.IDMercado = IDMercado
            Me.Provincia = Provincia
            Me.IDZona = IDZona
            Me.IDPais = IDPais
            Me.CEE = CEE
            Me.Extranjero = Extranjero
            Me.Año1 = Año1
            Me.Año2 = Año2
            Me.EmpresaGrupo = EmpresaGrupo
            Me.GroupBy = GroupBy
            Me.OrderBy = OrderBy
        End Sub
    End Class

    ''' <summary>What was invoiced in a year (and in the year compared, in the columns ending in 2), by month, on the purchase invoices' lines (dated by FechaFactura).</summary>
    <Task()> Public Shared Function ObtenerEstadisticaCantidadesMeses(ByVal data As DataEstadisticaCantidadesMeses, ByVal services As ServiceProvider) As DataTable
        Dim f As Filter = EstadisticaCompra.Filtros(data.IDTipo, data.IDFamilia, data.IDArticulo, data.IDProveedor, data.Provincia, data.IDZona, data.IDMercado, data.IDPais, data.CEE, data.Extranjero, data.EmpresaGrupo)
        Dim años() As Integer = If(data.Año2 > 0, New Integer() {data.Año1, data.Año2}, New Integer() {data.Año1})
        Return EstadisticaCompra.PorMeses("tbFacturaCompraLinea", "tbFacturaCompraCabecera", "IDFactura", "FechaFactura", data.CampoSelect, data.CampoATotalizar, f, años, data.GroupBy, data.OrderBy)
    End Function

    ''' <summary>The report types of the invoiced-purchases statistics (EstadisticaCompra.Tipos).</summary>
    <Task()> Public Shared Function ObtenerEstadisticaFCTipos(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return EstadisticaCompra.Tipos()
    End Function

    ''' <summary>Turns the 347 declaration mark (Enviar347) of the invoices given (IDFactura) to the opposite of what each has (215 ActFacCom).</summary>
    <Task()> Public Shared Sub ActualizarMarcasEnviar347(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "Enviar347")
    End Sub

    ''' <summary>Turns the 349 declaration mark (Enviar349) of the invoices given to the opposite of what each has.</summary>
    <Task()> Public Shared Sub ActualizarMarcasEnviar349(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "Enviar349")
    End Sub

    ''' <summary>Turns the 349 services mark (Servicios349) of the invoices given to the opposite of what each has.</summary>
    <Task()> Public Shared Sub ActualizarMarcasServicios349(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "Servicios349")
    End Sub

    ''' <summary>Turns the triangular operation mark (OpeTriangular) of the invoices given to the opposite of what each has.</summary>
    <Task()> Public Shared Sub ActualizarMarcasOpeTriangular(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "OpeTriangular")
    End Sub

    Private Shared Sub CambiarMarca(ByVal data As DataTable, ByVal campo As String)
        If data Is Nothing OrElse data.Rows.Count = 0 Then Exit Sub
        Dim ids As New List(Of Object)
        For Each dr As DataRow In data.Rows
            ids.Add(dr("IDFactura"))
        Next
        Dim dt As DataTable = New FacturaCompraCabecera().Filter(New InListFilterItem("IDFactura", ids.ToArray(), FilterType.Numeric))
        For Each dr As DataRow In dt.Rows
            dr(campo) = Not CBool(Nz(dr(campo), False))
        Next
        BusinessHelper.UpdateTable(GetType(FacturaCompraCabecera).Name, dt)
    End Sub

End Class
