' Validates rows of the tbMaestroAsientoPredeterAnalitica entity and applies its field rules by
' delegating to shared analytic routines in FinancieroGeneral. Validation wraps each row together
' with the Orden analytic type and runs the common validate rules as a task. Edits to
' IDCentroCoste, IDCentroGestion, Importe or Porcentaje all go to one common business rule.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class AsientoPredeterAnalitica

  Inherits BusinessHelper

  Private Const cnEntidad As String = "tbMaestroAsientoPredeterAnalitica"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Runs after the base validate tasks.
    validateProcess.AddTask(Of System.Data.DataRow)(AddressOf ValidarAnalitica)
  End Sub

  <Task()> Public Shared Sub ValidarAnalitica(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' The row is paired with enumtaTipoAnalitica.Orden, which is the analytic type handed to the
    ' shared validation.
    Dim d As New FinancieroGeneral.DataAnaliticaDiarioCommonValidateRules(data, enumtaTipoAnalitica.Orden)
    ProcessServer.ExecuteTask(Of FinancieroGeneral.DataAnaliticaDiarioCommonValidateRules)(AddressOf FinancieroGeneral.AnaliticaDiarioCommonValidateRules, d, services)
  End Sub

  Public Overrides Function GetBusinessRules() As BusinessRules

    ' All four columns map to one shared handler, so a change to any of them goes through the same
    ' code.
    Dim rules As New BusinessRules
    rules.Add("IDCentroCoste", AddressOf FinancieroGeneral.AnaliticaDiarioCommonBusinessRules)
    rules.Add("IDCentroGestion", AddressOf FinancieroGeneral.AnaliticaDiarioCommonBusinessRules)
    rules.Add("Importe", AddressOf FinancieroGeneral.AnaliticaDiarioCommonBusinessRules)
    rules.Add("Porcentaje", AddressOf FinancieroGeneral.AnaliticaDiarioCommonBusinessRules)
    Return rules

  End Function

End Class
