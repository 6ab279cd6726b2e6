' Converts shared SII helper data into the investment-goods schema types: a tax period built from
' a data row, a text key identifying one invoice line and good, and a copy of a foreign
' identifier. The methods are independent tasks that other modules call through
' ProcessServer.ExecuteTask.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.BienesInversion
Imports Cyrinex.Expertis.Business.SII.SIIAuxTypes
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Public Class SII_BienesInversionGeneral
    ''' <summary>
    ''' Ejercicio is always copied; a Periodo of -1 means no period was resolved, so the schema
    ''' field is left unset.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion
        Dim reg As SIIAuxTypes.RegistroSiiPeriodoImpositivo = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoImpositivo)(AddressOf SIIAuxTypes.GetRegistroSiiPeriodoImpositivo, data, services)
        Dim result As New RegistroSiiPeriodoLiquidacion
        result.Ejercicio = reg.Ejercicio
        If reg.Periodo <> -1 Then
            result.Periodo = reg.Periodo
        End If
        Return result
    End Function
    ''' <summary>
    ''' Slots are issuer ID, series number, unused slot 2, issue date and good ID, all upper-cased.
    ''' Slot 2 stays Nothing and joins as an empty field, so the key always has five delimited
    ''' positions. The issuer Item is either an IDOtroType, whose ID is used, or a plain value that
    ''' is upper-cased directly.
    ''' </summary>
    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As DataGetIDSIIKey, ByVal services As ServiceProvider) As String
        Dim t(4) As String
        If TypeOf IDSII.IDFactura.IDEmisorFactura.Item Is BienesInversion.IDOtroType Then
            t(0) = UCase(DirectCast(IDSII.IDFactura.IDEmisorFactura.Item, BienesInversion.IDOtroType).ID)
        Else
            t(0) = UCase(IDSII.IDFactura.IDEmisorFactura.Item)
        End If
        t(1) = UCase(IDSII.IDFactura.NumSerieFacturaEmisor)
        t(3) = UCase(IDSII.IDFactura.FechaExpedicionFacturaEmisor)
        t(4) = UCase(IDSII.IDBien)

        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, t)
    End Function
    ''' <summary>
    ''' Copying CodigoPaisSpecified keeps XmlSerializer from writing CodigoPais unless the source
    ''' had it.
    ''' </summary>
    <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, ByVal services As ServiceProvider) As BienesInversion.IDOtroType
        Dim result As New BienesInversion.IDOtroType
        result.ID = data.ID
        result.IDType = data.IDType
        result.CodigoPais = data.CodigoPais
        result.CodigoPaisSpecified = data.CodigoPaisSpecified
        Return result
    End Function

End Class
