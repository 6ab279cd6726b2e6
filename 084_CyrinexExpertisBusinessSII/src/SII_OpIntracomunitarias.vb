' Holds the view names used by the intra-community operation code, plus shared conversion tasks.
' These map a period row to the SII period record, copy a generic other-ID into the
' intra-community type, and build a delimited key string from an invoice ID. Option Compare Text
' makes string comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General

#Region "Constantes"
Public Module OP_INTRACOMUNITARIAS_VIEWS
  Public CabeceraAltas As String = "vSIICabeceraAltas"
  Public CabeceraModif As String = "vSIICabeceraModificaciones"
  Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
  Public RegistrosDeclarar As String = "vSIIFIntra"
  Public BajaSII As String = "vSIIFIntraBajaSII"

End Module
#End Region

Public Class SII_OpIntracomunitariasGeneral

  ''' <summary>
  ''' Uses the same -1 convention as the query builder: a period of -1 from
  ''' SIIAuxTypes.GetRegistroSiiPeriodoImpositivo leaves Periodo unset, while Ejercicio is always
  ''' copied.
  ''' </summary>
  <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataRow, _
                                               ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion

    Dim oPeriodo As SIIAuxTypes.RegistroSiiPeriodoImpositivo = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.RegistroSiiPeriodoImpositivo)(AddressOf SIIAuxTypes.GetRegistroSiiPeriodoImpositivo, data, services)
    Dim RegistroPeriodoImpositivo As New RegistroSiiPeriodoLiquidacion
    RegistroPeriodoImpositivo.Ejercicio = oPeriodo.Ejercicio
    If oPeriodo.Periodo <> -1 Then RegistroPeriodoImpositivo.Periodo = oPeriodo.Periodo
    Return RegistroPeriodoImpositivo

  End Function

  <Task()> Public Shared Function ConvertirOtroID(ByVal data As SIIAuxTypes.IDOtroType, _
                                  ByVal services As ServiceProvider) As OpIntracomunitarias.IDOtroType
    Dim OtroID As New OpIntracomunitarias.IDOtroType

    OtroID.ID = data.ID
    OtroID.IDType = data.IDType
    OtroID.CodigoPais = data.CodigoPais
    ' The Specified flag is copied along with the value, so an unset country code stays unset in
    ' the converted type.
    OtroID.CodigoPaisSpecified = data.CodigoPaisSpecified

    Return OtroID

  End Function

  <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As OpIntracomunitarias.IDFacturaComunitariaType, _
                              ByVal services As ServiceProvider) As String
    ' The array has four slots but only slots 0, 1 and 3 are filled; slot 2 stays Nothing, which
    ' String.Join writes as empty. For emitter a1, number f7 and issue date text D, the key is A1,
    ' F7, an empty field and D, joined by DELIMITADOR_CAMPOS_IDSII.
    Dim IDFactura(3) As String

    ' The emitter part is the ID of either other-ID type, or otherwise the item itself taken as
    ' text; every part of the key is upper-cased.
    If TypeOf IDSII.IDEmisorFactura.Item Is OpIntracomunitarias.IDOtroType Then
      IDFactura(0) = UCase(CType(IDSII.IDEmisorFactura.Item, OpIntracomunitarias.IDOtroType).ID)
    ElseIf TypeOf IDSII.IDEmisorFactura.Item Is SIIAuxTypes.IDOtroType Then
      IDFactura(0) = UCase(CType(IDSII.IDEmisorFactura.Item, SIIAuxTypes.IDOtroType).ID)
    Else
      IDFactura(0) = UCase(IDSII.IDEmisorFactura.Item)
    End If
    IDFactura(1) = UCase(IDSII.NumSerieFacturaEmisor)
    IDFactura(3) = UCase(IDSII.FechaExpedicionFacturaEmisor)

    Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, IDFactura)

  End Function

End Class
