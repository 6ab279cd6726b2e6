' Converts a source DataRow into the SII settlement period and counterpart, and builds the text
' key that identifies a counterpart. GetIDSIIKey is called on both the send path and the reply
' path in the removal class, so both must produce the same key for one party.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

Public Class SII_CobrosMetalicoGeneral

    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataRow, _
                                                                  ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion
        Dim vRPI As SIIAuxTypes.RegistroSiiPeriodoImpositivo = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.RegistroSiiPeriodoImpositivo)(AddressOf SIIAuxTypes.GetRegistroSiiPeriodoImpositivo, data, services)
        Dim RegPeriodoSII As New RegistroSiiPeriodoLiquidacion
        RegPeriodoSII.Ejercicio = vRPI.Ejercicio
        ' A Periodo of -1 leaves the period unassigned, so only Ejercicio is set.
        If vRPI.Periodo <> -1 Then RegPeriodoSII.Periodo = CType(vRPI.Periodo, TipoPeriodoType)

        Return RegPeriodoSII
    End Function

    ''' <summary>
    ''' Copies each field of the auxiliary foreign identifier into the message type, including the
    ''' CodigoPaisSpecified flag that controls whether CodigoPais counts as present.
    ''' </summary>
    <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, _
                                                    ByVal services As ServiceProvider) As IDOtroType
        Dim otro As New IDOtroType
        otro.ID = data.ID
        otro.IDType = data.IDType
        otro.CodigoPais = data.CodigoPais
        otro.CodigoPaisSpecified = data.CodigoPaisSpecified

        Return otro
    End Function

    ''' <summary>
    ''' Joins NIFRepresentante, NombreRazon and the upper-cased ID with the shared delimiter D.
    ''' NIFRepresentante Nothing, name "X" and ID "b1" give "" D "X" D "B1", so upper- and
    ''' lower-case forms of the same ID give the same key.
    ''' </summary>
    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As PersonaFisicaJuridicaType, ByVal services As ServiceProvider) As String
        Dim StrKey(2) As String
        StrKey(0) = IDSII.NIFRepresentante
        StrKey(1) = IDSII.NombreRazon
        ' Both foreign identifier types are unwrapped to their ID; any other Item, such as a NIF
        ' string, is upper-cased directly.
        If TypeOf IDSII.Item Is IDOtroType Then
            StrKey(2) = UCase(CType(IDSII.Item, IDOtroType).ID)
        ElseIf TypeOf IDSII.Item Is SIIAuxTypes.IDOtroType Then
            StrKey(2) = UCase(CType(IDSII.Item, SIIAuxTypes.IDOtroType).ID)
        Else
            StrKey(2) = UCase(IDSII.Item)
        End If

        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, StrKey)
    End Function

    ''' <summary>
    ''' Name and NIFRepresentante are set only when non-empty; when no identifier is found, Item
    ''' stays unset and the partly filled counterpart is still returned.
    ''' </summary>
    <Task()> Public Shared Function GetContraparte(ByVal data As DataRow, ByVal services As ServiceProvider) As PersonaFisicaJuridicaType
        Dim Contraparte As New PersonaFisicaJuridicaType
        Dim ContraparteID As Object

        If Length(data("ContraparteNombreRazon")) > 0 Then
            Contraparte.NombreRazon = data("ContraparteNombreRazon")
        End If
        If Length(data("ContraparteNIFRepresentante")) > 0 Then
            Contraparte.NIFRepresentante = data("ContraparteNIFRepresentante")
        End If
        ContraparteID = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, data, services)
        If Not ContraparteID Is Nothing Then
            ' An auxiliary foreign identifier is converted to the message type, while any other
            ' identifier value is assigned as returned.
            If TypeOf ContraparteID Is SIIAuxTypes.IDOtroType Then
                Contraparte.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf ConvertirOtroID, ContraparteID, services)
            Else
                Contraparte.Item = ContraparteID
            End If
            Return Contraparte
        Else
            Return Contraparte
        End If
    End Function

End Class
