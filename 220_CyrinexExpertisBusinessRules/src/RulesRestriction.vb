' Business entity for tbRulesRestriction, whose rows pair a rule with a group. Validation requires
' both IDRule and IDGroup. The update process gives new rows an auto-numeric IDRuleRestriction.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Security

Public Class RulesRestriction
  Inherits BusinessHelper

#Region " Constantes "

  Private Const cnEntidad As String = "tbRulesRestriction"

#End Region

#Region " Constructor "

  Public Sub New()
    MyBase.New(cnEntidad)

   End Sub

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Only the mandatory-field check is added here; unlike Rules, no duplicate-key task is
    ' registered.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
   End Sub

#End Region

#Region " Validación "

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

    If Length(data("IDRule")) = 0 Then
      ApplicationService.GenerateError("La Regla es un dato obligatorio.")
    End If
    If Length(data("IDGroup")) = 0 Then
      ApplicationService.GenerateError("El Grupo un dato obligatorio.")
    End If
  End Sub


#End Region

#Region " Update "

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)

    MyBase.RegisterUpdateTasks(updateProcess)
    ' The base update tasks are registered before the key assignment.
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDRuleRestriction)

  End Sub

  <Task()> Public Shared Sub AsignarIDRuleRestriction(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' Only added rows with an empty IDRuleRestriction get a generated value, so a caller-supplied
    ' ID is kept and modified rows are left as they are.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDRuleRestriction")) = 0 Then
        data("IDRuleRestriction") = AdminData.GetAutoNumeric
      End If
    End If
  End Sub

#End Region

End Class
