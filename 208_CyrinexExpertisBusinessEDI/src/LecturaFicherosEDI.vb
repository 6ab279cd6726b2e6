' Reads EDI files in two steps through the process server: header texts go to a header task, then
' line texts go to a line task. The line step is given the header result's args, so the header
' step must run first. The returned flag is True when either task reports errors or when either
' input array is Nothing.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

<Transactional()> _
Public Class LecturaFicherosEDI
  Inherits ContextBoundObject

  <Task()> Public Shared Function LeerFicherosEDI(ByVal data As dataFicheros, ByVal services As ServiceProvider) As Boolean
    Dim Errores As Boolean = False

    ' Starts as an empty result, so the line step still gets an empty args list when there are no
    ' header texts.
    Dim vFicherosCabecera As New ResultadoPVCabecera

    If Not IsNothing(data.CabecerasEDI) Then
      Dim vFicherosCabeceraData As New FicherosCabeceras
      vFicherosCabeceraData.CabecerasEDI = data.CabecerasEDI
      vFicherosCabeceraData.CabecerasObservaciones = data.CabecerasObservaciones
      vFicherosCabeceraData.formato = data.formato

      vFicherosCabecera = ProcessServer.ExecuteTask(Of FicherosCabeceras, ResultadoPVCabecera) _
                                                           (AddressOf EDIPedidoVentaCabecera.GetFicheroPVCabecera, vFicherosCabeceraData, services)

      Errores = vFicherosCabecera.Errores
    Else
      Errores = True
    End If

    If Not IsNothing(data.LineasEDI) Then
      Dim vFicherosLineasData As New FicherosLineas
      vFicherosLineasData.LineasEDI = data.LineasEDI
      vFicherosLineasData.LineasObservaciones = data.LineasObservaciones
      vFicherosLineasData.formato = data.formato
      vFicherosLineasData.args = vFicherosCabecera.args

      ' If the line task returns True, this counts as an error. If it returns False, the flag from
      ' the header step stays.
      If ProcessServer.ExecuteTask(Of FicherosLineas, Boolean)(AddressOf EDIPedidoVentaLinea.GetFicheroPVLinea, vFicherosLineasData, services) Then
        Errores = True
      End If
    Else
      Errores = True
    End If
    Return Errores
  End Function
End Class
