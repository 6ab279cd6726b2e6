' Builds the SII query message for received payments. PrepararMensajeConsultaPagosRecibidos loads
' header rows into data.dtConsulta, then runs further tasks through ProcessServer to build the
' header and the filter. The filter identifies one invoice through GetIDFactura, which resolves
' the issuer from counterparty data and converts a foreign identifier with
' SII_PagosRecibidosGeneral.ConvertirOtroID. The result carries the message and the LogProcess
' service taken from services.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.DataAccessExtensions
Imports Cyrinex.Expertis.Business.General
Public Class SII_ConsultaPagosRecibidos
    
    <Task()> Public Shared Function PrepararMensajeConsultaPagosRecibidos(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As DataConsultaPagosRecibidosResult
        Dim oBE As New DataEngine
        ' The view is read with an empty filter, and the table is kept on data so that later steps
        ' can reuse it.
        data.dtConsulta = oBE.Filter(VTOS_RECIBIDOS_VIEWS.CabeceraConsultaSII, New Filter)

        Dim service As New PagosRecibidos.ConsultaPagosType
        ' Cabecera is Nothing when header validation fails, and the message is still returned.
        service.Cabecera = ProcessServer.ExecuteTask(Of DataTable, PagosRecibidos.CabeceraConsultaSii)(AddressOf GetCabeceraConsultaFacturasEmitidas, data.dtConsulta, services)
        service.FiltroConsultaPagos = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, PagosRecibidos.LRFiltroPagosType)(AddressOf GetFiltroConsultaPagos, data, services)

        Dim result As New DataConsultaPagosRecibidosResult(service)
        result.Log = services.GetService(Of LogProcess)
        Return result
    End Function

    <Task()> Public Shared Function GetCabeceraConsultaFacturasEmitidas(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As PagosRecibidos.CabeceraConsultaSii
        ' Cabecera
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            ' Only the first row of the table is used to build the header.
            Dim CabeceraExpertis As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim cabecera As New PagosRecibidos.CabeceraConsultaSii

            ' The version value is cast between the two enum types by its underlying number.
            cabecera.IDVersionSii = CType(CabeceraExpertis.IDVersionSii, PagosRecibidos.VersionSiiType)
            Dim Titular As New PagosRecibidos.PersonaFisicaJuridicaUnicaESType
            Titular.NIF = CabeceraExpertis.Titular.NIF
            Titular.NombreRazon = CabeceraExpertis.Titular.NombreRazon
            cabecera.Titular = Titular
            Return cabecera
        Else
            Return Nothing
        End If
    End Function

    <Task()> Public Shared Function GetFiltroConsultaPagos(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As PagosRecibidos.LRFiltroPagosType
        Dim filtro As New PagosRecibidos.LRFiltroPagosType
        filtro.IDFactura = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, PagosRecibidos.IDFacturaRecibidaNombreBCType)(AddressOf GetIDFactura, data, services)
        ' With -1 the Specified flag stays False, so no pagination key is set on the filter.
        filtro.ClavePaginacion = -1
        If filtro.ClavePaginacion <> -1 Then filtro.ClavePaginacionSpecified = True
        Return filtro
    End Function

    <Task()> Public Shared Function GetIDFactura(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As PagosRecibidos.IDFacturaRecibidaNombreBCType
        Dim oRowIDSIIEmisorFactura As DataRow = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, DataRow)( _
           AddressOf SIIAuxTypes.PrepararDatosContraparteIDVtos, data, services)

        ' exp is either an SIIAuxTypes.IDOtroType or a value that is used directly as the issuer
        ' item.
        Dim exp As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, oRowIDSIIEmisorFactura, services)

        Dim ID As New PagosRecibidos.IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        If TypeOf (exp) Is SIIAuxTypes.IDOtroType Then
            ID.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, PagosRecibidos.IDOtroType)( _
            AddressOf SII_PagosRecibidosGeneral.ConvertirOtroID, _
            exp, services)
        Else
            ID.Item = exp
        End If
        ID.NombreRazon = data.ContraparteNombreRazon

        Dim IDEmisor As New PagosRecibidos.IDFacturaRecibidaNombreBCType
        ' The issuer block is attached only when an identifier was resolved.
        If Not ID.Item Is Nothing Then IDEmisor.IDEmisorFactura = ID

        'At2796
        If Length(data.NumSerieFacturaEmisor) > 0 Then IDEmisor.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor

        If Length(data.FechaExpedicionFacturaEmisor) > 0 Then
            ' The date is written as text in the SII_ETIQ_General.FORMATO_FECHAS format.
            IDEmisor.FechaExpedicionFacturaEmisor = Format(data.FechaExpedicionFacturaEmisor, SII_ETIQ_General.FORMATO_FECHAS)
        End If

        'At2796

        If Not IDEmisor.IDEmisorFactura Is Nothing AndAlso _
        Length(IDEmisor.NumSerieFacturaEmisor) > 0 AndAlso _
            Length(IDEmisor.FechaExpedicionFacturaEmisor) > 0 Then
            ' The ID is returned only when issuer, series number and issue date are all present.
            ' Otherwise the function ends without Return, yields Nothing, and leaves
            ' filtro.IDFactura empty.
            Return IDEmisor
        Else

        End If

    End Function

End Class
