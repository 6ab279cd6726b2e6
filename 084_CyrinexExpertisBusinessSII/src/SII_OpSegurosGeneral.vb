' Shared helpers that turn an operation row into the SII record parts used by the
' insurance-operations messages: the tax period, the counterpart, and a text key identifying that
' counterpart. GetContraparte builds the counterpart and converts auxiliary other-ID values
' through ConvertirOtroID. GetIDSIIKey turns a counterpart into the key under which callers store
' the row's Expertis data.
#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class SII_OpSegurosGeneral

    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As RegistroSiiPeriodoLiquidacion

        Dim regaux As SIIAuxTypes.RegistroSiiPeriodoImpositivo = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.RegistroSiiPeriodoImpositivo)(AddressOf SIIAuxTypes.GetRegistroSiiPeriodoImpositivo, data, services)
        Dim reg As New RegistroSiiPeriodoLiquidacion
        reg.Ejercicio = regaux.Ejercicio
        ' A value of -1 marks a row without a period, and Periodo then stays unset.
        If regaux.Periodo <> -1 Then
            reg.Periodo = regaux.Periodo
        End If
        Return reg

    End Function

    <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As IDOtroType

        Dim otroId As New IDOtroType
        otroId.ID = data.ID
        otroId.IDType = data.IDType
        otroId.CodigoPais = data.CodigoPais
        ' The Specified flag decides whether XmlSerializer writes CodigoPais, so it is copied
        ' along with the value.
        otroId.CodigoPaisSpecified = data.CodigoPaisSpecified
        Return otroId

    End Function

    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As PersonaFisicaJuridicaType, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As String

        ' The key joins NIFRepresentante, NombreRazon and the upper-cased ID; for example, "A1",
        ' "X" and ID "b2" give "A1", "X" and "B2" joined with DELIMITADOR_CAMPOS_IDSII.
        Dim aKey(2) As String
        aKey(0) = IDSII.NIFRepresentante
        aKey(1) = IDSII.NombreRazon

        ' Both ID class types are accepted, so converted and unconverted counterparts yield the
        ' same ID text.
        If TypeOf IDSII.Item Is IDOtroType Then
            aKey(2) = UCase(DirectCast(IDSII.Item, IDOtroType).ID)
        ElseIf TypeOf IDSII.Item Is SIIAuxTypes.IDOtroType Then
            aKey(2) = UCase(DirectCast(IDSII.Item, SIIAuxTypes.IDOtroType).ID)
        Else
            aKey(2) = UCase(IDSII.Item)
        End If

        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, aKey)

    End Function

    <Task()> Public Shared Function GetContraparte(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As PersonaFisicaJuridicaType
        Dim contra As New PersonaFisicaJuridicaType

        ' The name and representative are set only when non-empty; a row with no counterpart ID
        ' returns the counterpart without Item.
        If Length(data("ContraparteNombreRazon")) > 0 Then contra.NombreRazon = data("ContraparteNombreRazon")
        If Length(data("ContraparteNIFRepresentante")) > 0 Then contra.NIFRepresentante = data("ContraparteNIFRepresentante")

        Dim o As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, data, services)
        If Not o Is Nothing Then
            If TypeOf (o) Is SIIAuxTypes.IDOtroType Then
                contra.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf ConvertirOtroID, DirectCast(o, SIIAuxTypes.IDOtroType), services)
            Else
                contra.Item = o
            End If
            Return contra

        Else
            Return contra
        End If
    End Function

End Class
