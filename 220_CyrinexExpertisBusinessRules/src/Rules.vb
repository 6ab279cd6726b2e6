' Business entity for the tbRules table. Its validation runs the base tasks, then requires IDRule
' and DescRule, then rejects a new rule whose key is already stored. TienePermisos reads the
' vNegRulesRestrictions view to decide whether the session's group may use a rule, with per-rule
' defaults when no restriction exists.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Security

Public Class Rules
  Inherits BusinessHelper

#Region " Constantes "

  Private Const cnEntidad As String = "tbRules"

#End Region

#Region " Constructor "

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Added before the duplicate-key task, so the mandatory-field check runs ahead of the lookup
    ' that uses IDRule.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

  End Sub

#End Region

#Region " Validación "

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

    If Length(data("IDRule")) = 0 Then
      ApplicationService.GenerateError("La Regla es un dato obligatorio.")
    End If
    If Length(data("DescRule")) = 0 Then
      ApplicationService.GenerateError("La Descripción de la Regla es un dato obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)

    ' Only added rows are looked up, because a modified row's key would be found as its own stored
    ' record.
    If data.RowState = DataRowState.Added Then
      Dim dtcli As DataTable = New Rules().SelOnPrimaryKey(data("IDRule"))
      If Not dtcli Is Nothing AndAlso dtcli.Rows.Count > 0 Then
        ApplicationService.GenerateError("La Regla introducida ya existe.")
      End If
    End If
  End Sub

  ''' <summary>
  ''' If a restriction row belongs to the session group, the first row's Allow is returned. If none
  ''' does, True is returned when the first row's Allow is false; otherwise the function ends
  ''' without a Return and yields False.
  ''' </summary>
  <Task()> Public Shared Function TienePermisos(ByVal IDRule As Integer, ByVal services As ServiceProvider) As Boolean
    Dim dt As DataTable
    Dim oBE As New BE.DataEngine
    dt = oBE.Filter("vNegRulesRestrictions", New NumberFilterItem("IDRule", IDRule))
    If dt.Rows.Count > 0 Then
      Dim drs() As DataRow
      drs = dt.Select(New GuidFilterItem("IDGroup", AdminData.GetSessionInfo.Group.GroupId).Compose(New AdoFilterComposer))
      If drs.Length > 0 Then
        Return CBool(dt.Rows(0).Item("Allow"))
      Else
        If Not dt.Rows(0).Item("Allow") Then
          Return True
        End If
      End If
    Else
      ' With no restriction rows, QRecepcionada (5) is denied, and any other ID, such as 3,
      ' returns True.
      Select Case IDRule
        Case Rules.enumRules.QRecepcionada
          Return False
        Case Else
          Return True
      End Select
    End If
  End Function


  Public Enum enumRules
    MermaMateriales = 1
    MermaOperaciones = 2
    TipoOperacion = 3
    QExpedir = 4
    QRecepcionada = 5
  End Enum

#End Region

End Class
