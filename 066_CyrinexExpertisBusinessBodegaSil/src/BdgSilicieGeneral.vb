' Resolves SILICIE web-service URLs and supplies CIF and SYNOLOR/CAE lists for selection popups.
' GetUrlService reads the test-environment flag once and branches on the service enum to a
' per-service getter. That getter picks either the normal configuration key or the one ending in
' "Pruebas". GetServiceUrlValue then looks the key up in tbBdgSilicieListaCodigosLinea, narrowed
' to the list for the configured tax office, and an empty result is raised as a configuration
' error. The CAE tasks query company data, warehouses, management centres and the session user's
' centres, and GetCaes tries four of them in order as fallbacks.
Option Compare Text
Imports System.Data.Common
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Shared SILICIE helpers that resolve service URLs and supply the CIF and SYNOLOR lists for selection
''' popups.
''' </summary>
Public Class BdgSilicieGeneral

    ' Constantes
    Public Const FormatoFechas As String = "yyyy-MM-dd"
    ''' <summary>
    ''' Matches the separator inside FormatoFechas, so the two constants need to change together.
    ''' </summary>
    Public Const FormatoFechasSeparador As String = "-"

#Region "Métodos públicos."

#Region "Obtención de urls de servicios"

    ''' <summary>
    ''' Entry point for callers. It turns a service enum value into a URL, and an empty URL is
    ''' reported through GenerateError.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal tipoServicio As SilicieServicios, ByVal services As ServiceProvider) As String
        Dim url As String = String.Empty
        ' The test-mode flag is read only here and passed to each getter, so one call never mixes
        ' test and live keys.
        Dim modoPruebas As Boolean = ProcessServer.ExecuteTask(Of Object, Boolean)(AddressOf BdgSilicieParametro.SilicieEntornoPruebas, Nothing, services)

        ' There is no Case Else. An enum value not listed leaves url empty, which then falls into
        ' the configuration error below.
        Select Case tipoServicio
            Case SilicieServicios.ImpuestosAlcoholSuministro
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosAlcoholSuministro, modoPruebas, services)
            Case SilicieServicios.ImpuestosAlcoholConsulta
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosAlcoholConsulta, modoPruebas, services)
            Case SilicieServicios.ImpuestosAlmacenesSuministro
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosAlmacenesSuministro, modoPruebas, services)
            Case SilicieServicios.ImpuestosAlmacenesConsulta
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosAlmacenesConsulta, modoPruebas, services)
            Case SilicieServicios.ImpuestosHidrocarburosSuministro
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosHidrocarburosSuministro, modoPruebas, services)
            Case SilicieServicios.ImpuestosHidrocarburosConsulta
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosHidrocarburosConsulta, modoPruebas, services)
            Case SilicieServicios.ImpuestosTabacoSuministro
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosTabacoSuministro, modoPruebas, services)
            Case SilicieServicios.ImpuestosTabacoConsulta
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlImpuestosTabacoConsulta, modoPruebas, services)
            Case SilicieServicios.AnulacionAsiento
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlAnulacionAsiento, modoPruebas, services)
            Case SilicieServicios.ConsultaExistencias
                url = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf GetServiceUrlConsultaExistencias, modoPruebas, services)
        End Select

        ' An empty URL means either the key or the list is missing in configuration, or the lookup
        ' row has a blank DescCodigo.
        If Length(url) = 0 Then
            Dim mensaje As String = AdminData.GetMessageText("La lista de configuración de los servicios de SILICIE no está configurada correctamente.")
            ' In test mode the message is prefixed, which shows that the missing entry is the test
            ' key rather than the live one.
            If modoPruebas Then mensaje = AdminData.GetMessageText("Modo Pruebas.") & mensaje
            ApplicationService.GenerateError(mensaje)
        End If

        Return url

    End Function

    ''' <summary>
    ''' Each per-service getter follows the same pattern: a base key, with "Pruebas" appended in
    ''' test mode, resolved through GetServiceUrlValue.
    ''' </summary>
    <Task()> Public Shared Function GetServiceUrlImpuestosAlcoholSuministro(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosAlcoholSuministro"
        If modoPruebas Then serviceKey = "ImpuestosAlcoholSuministroPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosAlcoholConsulta(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosAlcoholConsulta"
        If modoPruebas Then serviceKey = "ImpuestosAlcoholConsultaPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosAlmacenesSuministro(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosAlmacenesSuministro"
        If modoPruebas Then serviceKey = "ImpuestosAlmacenesSuministroPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosAlmacenesConsulta(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosAlmacenesConsulta"
        If modoPruebas Then serviceKey = "ImpuestosAlmacenesConsultaPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosHidrocarburosSuministro(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosHidrocarburosSuministro"
        If modoPruebas Then serviceKey = "ImpuestosHidrocarburosSuministroPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosHidrocarburosConsulta(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosHidrocarburosConsulta"
        If modoPruebas Then serviceKey = "ImpuestosHidrocarburosConsultaPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosTabacoSuministro(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosTabacoSuministro"
        If modoPruebas Then serviceKey = "ImpuestosTabacoSuministroPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlImpuestosTabacoConsulta(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ImpuestosTabacoConsulta"
        If modoPruebas Then serviceKey = "ImpuestosTabacoConsultaPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    <Task()> Public Shared Function GetServiceUrlAnulacionAsiento(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "AnulacionAsiento"
        If modoPruebas Then serviceKey = "AnulacionAsientoPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    ''' <summary>
    ''' For example, with modoPruebas True this looks up "ConsultaExistenciasPruebas" and otherwise
    ''' "ConsultaExistencias".
    ''' </summary>
    <Task()> Public Shared Function GetServiceUrlConsultaExistencias(ByVal modoPruebas As Boolean, ByVal services As ServiceProvider) As String
        Dim serviceKey As String = "ConsultaExistencias"
        If modoPruebas Then serviceKey = "ConsultaExistenciasPruebas"
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf GetServiceUrlValue, serviceKey, services)
    End Function

    ''' <summary>
    ''' Obtiene la url del servicio de SILICIE a partir de la clave facilitada en la lista de configuración.
    ''' </summary>
    ''' <param name="serviceKey">Clave que identifica el servicio en la lista de configuración.</param>
    ''' <param name="services"></param>
    ''' <returns>String. Url del servicio de SILICIE.</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function GetServiceUrlValue(ByVal serviceKey As String, ByVal services As ServiceProvider) As String
        ' Stays empty unless a matching row with a non-empty DescCodigo is found, so callers get
        ' an empty string rather than an error.
        Dim urlServicio As String = String.Empty
        ' The tax-office setting comes from the parameter cache registered in services, not from
        ' the database on each call.
        Dim parameterCache As BdgSilicieParametrosCache = services.GetService(Of BdgSilicieParametrosCache)()
        Dim f As New Filter()
        ' The configuration code is always part of the filter; the list filter below narrows it
        ' further.
        f.Add(New StringFilterItem("IDCodigo", serviceKey))
        ' Chooses which configuration list to search. A value outside LC through LC4 adds no
        ' IDLista filter, so the code is then matched in every list.
        Select Case parameterCache.SilicieHacienda(services)
            Case SilicieHacienda.LC
                f.Add(New FilterItem("IDLista", "LC"))
            Case SilicieHacienda.LC1
                f.Add(New FilterItem("IDLista", "LC1"))
            Case SilicieHacienda.LC2
                f.Add(New FilterItem("IDLista", "LC2"))
            Case SilicieHacienda.LC3
                f.Add(New FilterItem("IDLista", "LC3"))
            Case SilicieHacienda.LC4
                f.Add(New FilterItem("IDLista", "LC4"))
        End Select
        ' Only DescCodigo is requested, because that column holds the URL.
        Dim dtCodigo As DataTable = AdminData.GetData("tbBdgSilicieListaCodigosLinea", f, "DescCodigo")
        ' Only the first matching row is used; any further matches are ignored.
        If dtCodigo.Rows.Count > 0 AndAlso Length(dtCodigo.Rows(0).Item("DescCodigo")) > 0 Then urlServicio = CType(dtCodigo.Rows(0).Item("DescCodigo"), String)
        Return urlServicio
    End Function

#End Region

#Region "Tareas de popup de selección de CIF, CAEs, etc."
    ''' <summary>
    ''' Devuelve el cif de la entidad de la tabla DatosEmpresa.
    ''' </summary>
    ''' <param name="data">Puede ser nulo.</param>
    ''' <returns>Un String.</returns>
    <Task()> Public Shared Function GetCifDatosEmpresa(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Returns an empty string when no company row has a CIF.
        Dim cif As String = String.Empty
        ' Rows with a null Cif are filtered out, so the first row, if any, always carries a value.
        Dim dtCif As DataTable = New DatosEmpresa().Filter(New IsNullFilterItem("Cif", False), , "Cif")
        If dtCif.Rows.Count > 0 Then cif = CStr(dtCif.Rows(0).Item("Cif"))
        Return cif
    End Function

    ''' <summary>
    ''' Devuelve todos los caes informatos en la tabla DatosEmpresa.
    ''' </summary>
    ''' <param name="data">Puede ser nulo.</param>
    ''' <returns>Un DataTable.</returns>
    <Task()> Public Shared Function GetSynolorDatosEmpresa(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' Only rows with a non-null IDCAE are returned, and this query has no DISTINCT, unlike the
        ' warehouse and centre queries.
        Return New DatosEmpresa().Filter(New IsNullFilterItem("IDCAE", False), , "IDCAE")
    End Function

    ''' <summary>
    ''' Devuelve todos los caes informatos en la tabla Almacenes.
    ''' </summary>
    ''' <param name="data">Puede ser nulo.</param>
    ''' <returns>Un DataTable.</returns>
    <Task()> Public Shared Function GetSynolorAlmacenes(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' DISTINCT collapses warehouses that share a SYNOLOR into one row.
        Return New Almacen().Filter(New IsNullFilterItem("IDCAE", False), , "DISTINCT IDCAE")
    End Function

    ''' <summary>
    ''' Devuelve todos los caes informatos en la tabla Centros de Gestión.
    ''' </summary>
    ''' <param name="data">Puede ser nulo.</param>
    ''' <returns>Un DataTable.</returns>
    <Task()> Public Shared Function GetSynolorCentroGestion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' Same shape as the warehouse query: non-null CAEs, each returned once.
        Return New CentroGestion().Filter(New IsNullFilterItem("IDCAE", False), , "DISTINCT IDCAE")
    End Function

    ''' <summary>
    ''' Lists the distinct CAEs of the management centres assigned to the session user. Centres
    ''' without a SYNOLOR are left out.
    ''' </summary>
    <Task()> Public Shared Function GetSynolorCentroGestionUsuario(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' Joins master centres to the user-to-centre assignments and keeps distinct CAEs for the
        ' given user.
        Dim sql As String = "SELECT DISTINCT mcg.IDCAE "
        sql &= "FROM tbMaestroCentroGestion AS mcg "
        sql &= "INNER JOIN tbUsuarioCentroGestion AS ucg ON mcg.IDCentroGestion = ucg.IDCentroGestion "
        sql &= "WHERE Not IDCAE Is NULL "
        sql &= "AND ucg.IDUsuario = @usuario;"

        ' A parameterised command is used so that the user ID is bound as a value instead of being
        ' concatenated into the SQL.
        Dim cmdObtenerCAEs As DbCommand = AdminData.GetCommand()
        cmdObtenerCAEs.CommandType = CommandType.Text
        cmdObtenerCAEs.CommandText = sql

        Dim cparm As DbParameter = cmdObtenerCAEs.CreateParameter()
        cparm.ParameterName = "@usuario"
        ' The user comes from the current session, so the data argument is not used.
        cparm.Value = AdminData.GetSessionInfo().UserID
        cmdObtenerCAEs.Parameters.Add(cparm)

        ' The result of ExecuteReader is cast to a DataTable; with no assigned centres it has no
        ' rows.
        Return CType(AdminData.Execute(cmdObtenerCAEs, ExecuteCommand.ExecuteReader), DataTable)
    End Function

    ''' <summary>
    ''' Lists the distinct CAEs of warehouses that belong to the session user's management centres.
    ''' Warehouses without a SYNOLOR are excluded.
    ''' </summary>
    <Task()> Public Shared Function GetSynolorAlmacenCentroGestionUsuario(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' Selects the warehouse CAE (ma.IDCAE), not the centre CAE, so each row is a warehouse
        ' code.
        Dim sql As String = "SELECT DISTINCT ma.IDCAE "
        sql &= "FROM tbMaestroCentroGestion AS mcg "
        sql &= "INNER JOIN tbUsuarioCentroGestion AS ucg ON mcg.IDCentroGestion = ucg.IDCentroGestion "
        ' Adds warehouses through their management centre, so only warehouses in the user's
        ' assigned centres qualify.
        sql &= "INNER JOIN tbMaestroAlmacen AS ma ON mcg.IDCentroGestion = ma.IDCentroGestion "
        sql &= "WHERE Not ma.IDCAE Is NULL "
        sql &= "AND ucg.IDUsuario = @usuario;"

        Dim cmdObtenerCAEs As DbCommand = AdminData.GetCommand()
        cmdObtenerCAEs.CommandType = CommandType.Text
        cmdObtenerCAEs.CommandText = sql

        Dim cparm As DbParameter = cmdObtenerCAEs.CreateParameter()
        cparm.ParameterName = "@usuario"
        cparm.Value = AdminData.GetSessionInfo().UserID
        cmdObtenerCAEs.Parameters.Add(cparm)

        Return CType(AdminData.Execute(cmdObtenerCAEs, ExecuteCommand.ExecuteReader), DataTable)
    End Function

    ''' <summary>
    ''' Returns the CAEs from the first source that yields any rows, trying the most user-specific
    ''' source first: warehouses of the user's management centres, then the user's centres, then all
    ''' warehouses, then company data. Results are never combined. For example, a user with no
    ''' assigned centres gets every warehouse SYNOLOR.
    ''' </summary>
    <Task()> Public Shared Function GetCaes(ByVal data As Object, ByVal services As ServiceProvider) As DataTable

        ' The first source is the most specific one: warehouses in the user's own centres.
        Dim dtCAEs As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetSynolorAlmacenCentroGestionUsuario, Nothing, services)
        ' Merge runs only while the table is still empty, so each fallback fills the empty table
        ' instead of adding to earlier rows. Every source returns an IDCAE column, so merged rows
        ' land in the same column.
        If dtCAEs.Rows.Count = 0 Then dtCAEs.Merge(ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetSynolorCentroGestionUsuario, Nothing, services))
        If dtCAEs.Rows.Count = 0 Then dtCAEs.Merge(ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetSynolorAlmacenes, Nothing, services))
        ' Last resort: company-level CAEs, used only when no warehouse or centre query returned
        ' any rows.
        If dtCAEs.Rows.Count = 0 Then dtCAEs.Merge(ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetSynolorDatosEmpresa, Nothing, services))

        ' The table can still be empty if none of the four sources has a CAE.
        Return dtCAEs
    End Function
#End Region

#End Region

End Class
