' Builds values for sending received invoices to the SII. It turns a data row into a liquidation
' period and builds upper-cased, delimited key strings from a received invoice's identifier. It
' also copies an auxiliary other-ID into the received-invoice type. The classes at the end pair
' generated SII objects with hashtables so they can be passed between tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.PublicTasks
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SepaSrv

Public Class SII_FacturasRecibidasGeneral

    ''' <summary>
    ''' Gets the auxiliary period through ProcessServer and copies Ejercicio. A Periodo of -1 means
    ''' no period, so Periodo is left at its default on the result.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As System.Data.DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As FacturasRecibidas.RegistroSiiPeriodoLiquidacion
        Dim o As SIIAuxTypes.RegistroSiiPeriodoImpositivo = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.RegistroSiiPeriodoImpositivo)(AddressOf SIIAuxTypes.GetRegistroSiiPeriodoImpositivo, data, services)

        Dim o1 As New FacturasRecibidas.RegistroSiiPeriodoLiquidacion
        o1.Ejercicio = o.Ejercicio
        If o.Periodo <> -1 Then o1.Periodo = o.Periodo

        Return o1
    End Function

    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As FacturasRecibidas.IDFacturaRecibidaType, ByVal services As ServiceProvider) As String
        ' Has four slots (upper bound 3): issuer, series number, summary-end series number and
        ' issue date. For example, issuer "b12", series "f7" and no summary-end give "B12", "F7",
        ' an empty field and the date, joined by DELIMITADOR_CAMPOS_IDSII.
        Dim IDSIIKey(3) As String

        ' The issuer Item can hold either generated IDOtroType, and then its ID is used. Any other
        ' Item is upper-cased directly as a plain identifier.
        If TypeOf IDSII.IDEmisorFactura.Item Is FacturasRecibidas.IDOtroType Then
            IDSIIKey(0) = UCase(DirectCast(IDSII.IDEmisorFactura.Item, FacturasRecibidas.IDOtroType).ID)
        ElseIf TypeOf IDSII.IDEmisorFactura.Item Is SIIAuxTypes.IDOtroType Then
            IDSIIKey(0) = UCase(DirectCast(IDSII.IDEmisorFactura.Item, SIIAuxTypes.IDOtroType).ID)
        Else
            IDSIIKey(0) = UCase(IDSII.IDEmisorFactura.Item)
        End If
        ' An absent field still keeps its place as an empty value in the joined string, so the
        ' delimiter count stays the same.
        IDSIIKey(1) = UCase(IDSII.NumSerieFacturaEmisor)
        IDSIIKey(2) = UCase(IDSII.NumSerieFacturaEmisorResumenFin)
        IDSIIKey(3) = UCase(IDSII.FechaExpedicionFacturaEmisor)

        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, IDSIIKey)
    End Function

    <Task()> Public Shared Function GetIDSIIKeyBaja(ByVal IDSII As FacturasRecibidas.IDFacturaRecibidaNombreBCType, ByVal services As ServiceProvider) As String
        ' Has only three slots, with no summary-end series number. Keys from this method therefore
        ' never equal those from GetIDSIIKey for the same invoice.
        Dim IDSIIKey(2) As String

        If TypeOf IDSII.IDEmisorFactura.Item Is FacturasRecibidas.IDOtroType Then
            IDSIIKey(0) = UCase(DirectCast(IDSII.IDEmisorFactura.Item, FacturasRecibidas.IDOtroType).ID)
        ElseIf TypeOf IDSII.IDEmisorFactura.Item Is SIIAuxTypes.IDOtroType Then
            IDSIIKey(0) = UCase(DirectCast(IDSII.IDEmisorFactura.Item, SIIAuxTypes.IDOtroType).ID)
        Else
            IDSIIKey(0) = UCase(IDSII.IDEmisorFactura.Item)
        End If
        IDSIIKey(1) = UCase(IDSII.NumSerieFacturaEmisor)
        IDSIIKey(2) = UCase(IDSII.FechaExpedicionFacturaEmisor)

        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, IDSIIKey)
    End Function

    ''' <summary>
    ''' Copies the auxiliary ID field by field into the received-invoice type. CodigoPaisSpecified
    ''' is copied too, so XmlSerializer writes CodigoPais only when the source marked it as set.
    ''' </summary>
    <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, ByVal services As ServiceProvider) As FacturasRecibidas.IDOtroType
        Dim oNewOtroID As New FacturasRecibidas.IDOtroType

        oNewOtroID.ID = data.ID
        oNewOtroID.IDType = data.IDType
        oNewOtroID.CodigoPais = data.CodigoPais
        oNewOtroID.CodigoPaisSpecified = data.CodigoPaisSpecified
        Return oNewOtroID
    End Function

End Class

''' <summary>
''' Holds the built submission together with its hashtable of invoices. The empty Hashtable given at
''' declaration is replaced by the one passed to the constructor.
''' </summary>
<Serializable()> Public Class DataSuministroFacturasRecibidasResult
    Public FrasRecibidas As FacturasRecibidas.SuministroLRFacturasRecibidas
    Public FrasExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As General.LogProcess

    Public Sub New(ByVal FrasRecibidas As FacturasRecibidas.SuministroLRFacturasRecibidas, ByVal FrasExpertis As Hashtable)
        Me.FrasRecibidas = FrasRecibidas
        Me.FrasExpertis = FrasExpertis
    End Sub

End Class

''' <summary>
''' Holds what response handling needs: the send control ID, the response file name, the parsed
''' response and the hashtable of submitted invoices.
''' </summary>
<Serializable()> Public Class DataTratarRespuestaSuministroFRecibidas
    Public IDSIIControlEnvio As Guid
    Public Result As FacturasRecibidas.RespuestaLRFRecibidasType
    Public NombreFicheroRespuesta As String
    Public FrasRecibidas As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As FacturasRecibidas.RespuestaLRFRecibidasType, ByVal FrasRecibidas As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.FrasRecibidas = FrasRecibidas
    End Sub

End Class

''' <summary>
''' Pairs the SII invoice records with their hashtable, ready to build a submission.
''' </summary>
<Serializable()> Public Class DataGetRegistrosFacturasRecibidasResult
    Public FrasSII As FacturasRecibidas.LRFacturasRecibidasType()
    Public FrasExpertis As Hashtable

    Public Sub New(ByVal FrasSII As FacturasRecibidas.LRFacturasRecibidasType(), ByVal FrasExpertis As Hashtable)
        Me.FrasSII = FrasSII
        Me.FrasExpertis = FrasExpertis
    End Sub

End Class
