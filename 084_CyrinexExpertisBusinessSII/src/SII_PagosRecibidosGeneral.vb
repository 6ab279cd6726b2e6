' Shared helpers for received-payment invoice identifiers. GetIDSIIKey turns an invoice ID into
' one uppercase key string, so that case differences do not give distinct keys. ConvertirOtroID
' copies an auxiliary foreign-ID object into the PagosRecibidos type.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class SII_PagosRecibidosGeneral

    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As PagosRecibidos.IDFacturaRecibidaNombreBCType, ByVal services As ServiceProvider) As String
        ' Upper bound 2 gives three slots: issuer, series number and issue date.
        Dim ID(2) As String

        If TypeOf (IDSII.IDEmisorFactura.Item) Is PagosRecibidos.IDOtroType Then
            ID(0) = UCase(DirectCast(IDSII.IDEmisorFactura.Item, PagosRecibidos.IDOtroType).ID)
        ElseIf TypeOf (IDSII.IDEmisorFactura.Item) Is SIIAuxTypes.IDOtroType Then
            ID(0) = UCase(DirectCast(IDSII.IDEmisorFactura.Item, SIIAuxTypes.IDOtroType).ID)
        Else
            ' Any other item is taken as plain text, such as a NIF.
            ID(0) = UCase(IDSII.IDEmisorFactura.Item)
        End If

        ID(1) = UCase(IDSII.NumSerieFacturaEmisor)
        ID(2) = UCase(IDSII.FechaExpedicionFacturaEmisor)

        ' For example, "b12", "f-1" and a date become "B12", "F-1" and the date, joined by
        ' DELIMITADOR_CAMPOS_IDSII.
        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, ID)
    End Function

    <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, ByVal services As ServiceProvider) As PagosRecibidos.IDOtroType
        Dim Otro As New PagosRecibidos.IDOtroType
        Otro.ID = data.ID
        ' The enum values are converted by their underlying numbers, not by name.
        Otro.IDType = CType(data.IDType, PagosRecibidos.PersonaFisicaJuridicaIDTypeType)
        Otro.CodigoPais = CType(data.CodigoPais, PagosRecibidos.CountryType2)
        Otro.CodigoPaisSpecified = data.CodigoPaisSpecified
        Return Otro
    End Function

End Class
