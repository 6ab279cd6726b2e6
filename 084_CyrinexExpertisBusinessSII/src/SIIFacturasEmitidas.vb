' Defines the view names used to read issued-invoice data for SII and the helper tasks that turn
' that data into SII schema types. Each helper runs as a ProcessServer task taking a
' ServiceProvider. The key builders reduce an invoice identifier to one uppercase delimited
' string. Three serializable containers carry invoice batches, responses and their related
' Hashtables between process steps. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' These are public mutable fields, not constants, so any code can repoint a view name at run time.
''' </summary>
Public Module FRAS_EMITIDAS_VIEWS
    Public CabeceraAltas As String = "vSIICabeceraAltas"
    Public CabeceraModif As String = "vSIICabeceraModificaciones"
    Public CabeceraAltasViajeros As String = "vSIICabeceraAltasViajeros"
    Public CabeceraModifViajeros As String = "vSIICabeceraModificacionesViajeros"
    Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
    Public RegistrosDeclarar As String = "vSIIFE"
    Public BajaSII As String = "vSIIFEBajaSII"

    Public Inmuebles As String = "vSIIFEInmuebles"
    Public DesgloseIVA As String = "vSIIFEDesgloseIVA"
    Public DesgloseIVAServicios As String = "vSIIFEDesgloseIVAServicios"
    Public ClavesRegimenEspecial As String = "vSIIFEClavesRegEspecial"
    Public InformacionExenta As String = "vSIIFETipoDesglose"

End Module

Public Class SII_FacturasEmitidasGeneral

    ''' <summary>
    ''' Gets the year and period from the auxiliary task and copies them into the schema type. A
    ''' period of -1 leaves Periodo at its default, while any other number is cast by value, so 3
    ''' becomes the TipoPeriodoType member whose value is 3.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataRow, ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion
        Dim RegPeriodoImpositivo As SIIAuxTypes.RegistroSiiPeriodoImpositivo = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.RegistroSiiPeriodoImpositivo)(AddressOf SIIAuxTypes.GetRegistroSiiPeriodoImpositivo, data, services)

        Dim res As New RegistroSiiPeriodoLiquidacion
        res.Ejercicio = RegPeriodoImpositivo.Ejercicio
        If RegPeriodoImpositivo.Periodo <> -1 Then
            res.Periodo = CType(RegPeriodoImpositivo.Periodo, TipoPeriodoType)
        End If


        Return res
    End Function


    ''' <summary>
    ''' Uppercases the issuer NIF, series number, summary-end series number and issue date, then
    ''' joins them in that order with the SII delimiter. For example, "b1", "f7", "f9" and "x" give
    ''' "B1", "F7", "F9" and "X" joined by that delimiter.
    ''' </summary>
    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As IDFacturaExpedidaType, ByVal services As ServiceProvider) As String
        '<xs:element minOccurs="1" maxOccurs="1" name="IDEmisorFactura" type="bas:IDFiscalSIIType" />
        '<xs:element minOccurs="1" maxOccurs="1" name="NumSerieFacturaEmisor" type="bas:SerieFacturaSIIType" />
        '<xs:element minOccurs="1" maxOccurs="1" name="NumSerieFacturaEmisorResumenFin" type="bas:SerieFacturaSIIType" />
        '        <xs:element minOccurs="1" maxOccurs="1" name="FechaExpedicionFacturaEmisor" type="xs:string"/>
        Dim Key() As String = {UCase(IDSII.IDEmisorFactura.NIF), UCase(IDSII.NumSerieFacturaEmisor), UCase(IDSII.NumSerieFacturaEmisorResumenFin), UCase(IDSII.FechaExpedicionFacturaEmisor)}
        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, Key)
    End Function
    ''' <summary>
    ''' Builds the cancellation key from the NIF, series number and date only. Because it has no
    ''' summary-end field, its key differs from the GetIDSIIKey key for the same invoice.
    ''' </summary>
    <Task()> Public Shared Function GetIDSIIKeyBaja(ByVal IDSII As IDFacturaExpedidaBCType, ByVal services As ServiceProvider) As String

        Dim Key() As String = {UCase(IDSII.IDEmisorFactura.NIF), UCase(IDSII.NumSerieFacturaEmisor), UCase(IDSII.FechaExpedicionFacturaEmisor)}
        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, Key)
    End Function


    ''' <summary>
    ''' Copies an auxiliary other-ID into the schema type, casting each enum by its value.
    ''' CodigoPaisSpecified is passed through so the XML serializer knows whether to write the
    ''' country code.
    ''' </summary>
    <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, ByVal services As ServiceProvider) As IDOtroType
        Dim ret As New IDOtroType
        ret.ID = data.ID
        ret.IDType = CType(data.IDType, PersonaFisicaJuridicaIDTypeType)
        ret.CodigoPais = CType(data.CodigoPais, CountryType2)
        ret.CodigoPaisSpecified = data.CodigoPaisSpecified
        Return ret

    End Function


End Class

''' <summary>
''' The constructor replaces the FrasExpertis Hashtable created by its initializer with the one
''' passed in. It leaves UrlServicio and Log unset, so callers must assign them.
''' </summary>
<Serializable()> _
Public Class DataSuministroFacturasEmitidasResult
    Public FrasEmitidas As SuministroLRFacturasEmitidas
    Public FrasExpertis As New Hashtable
    Public UrlServicio As String

    Public Log As LogProcess
    Public Sub New(ByVal FrasEmitidas As SuministroLRFacturasEmitidas, ByVal FrasExpertis As Hashtable)
        Me.FrasEmitidas = FrasEmitidas
        Me.FrasExpertis = FrasExpertis
    End Sub
End Class
''' <summary>
''' Bundles a submission response with the submission's Guid and the response file name for the step
''' that processes the response.
''' </summary>
<Serializable()> _
Public Class DataTratarRespuestaSuministroFEmitidas

    Public IDSIIControlEnvio As Guid
    Public Result As RespuestaLRFEmitidasType
    Public NombreFicheroRespuesta As String
    'Contiene las factura de la respuesta exitosa original (antes de invertirla)
    Public FrasEnviadas As Hashtable
    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaLRFEmitidasType, ByVal FrasEnviadas As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.FrasEnviadas = FrasEnviadas
    End Sub
End Class
''' <summary>
''' Pairs the array of SII issued-invoice records with a Hashtable of related Expertis data.
''' </summary>
<Serializable()> _
Public Class DataGetRegistrosFacturasEmitidasResult
    Public FrasSII As LRfacturasEmitidasType()
    Public FrasExpertis As Hashtable

    Public Sub New(ByVal FrasSII() As LRfacturasEmitidasType, ByVal FrasExpertis As Hashtable)
        Me.FrasSII = FrasSII
        Me.FrasExpertis = FrasExpertis
    End Sub
End Class
