' Business entity for configuration family masters, adding two checks to the base validation
' process. Both checks act only on rows being added: the first requires IDFamiliaConfiguracion,
' and the second looks it up by primary key and reports an error if a record already exists, so an
' existing family cannot be inserted a second time.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio

Public Class CfgMaestroFamiliaConfiguracion
  Inherits BusinessHelper

#Region " Constantes "
  Private Const cnEntidad As String = "tbCfgMaestroFamiliaConfiguracion"
#End Region

#Region " Constructor "
  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub
#End Region

#Region " Validates "

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Runs after the base tasks, with the mandatory-field check placed before the duplicate
    ' lookup, which uses the key that the first check requires.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarFamiliaConfig)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarFamiliaDuplicada)
  End Sub

  <Task()> Public Shared Sub ValidarFamiliaConfig(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added AndAlso Length(data("IDFamiliaConfiguracion")) = 0 Then
      ApplicationService.GenerateError("La Familia es un dato obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarFamiliaDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      Dim dtFamConfDup As DataTable = New CfgMaestroFamiliaConfiguracion().SelOnPrimaryKey(data("IDFamiliaConfiguracion"))
      If Not IsNothing(dtFamConfDup) AndAlso dtFamConfDup.Rows.Count > 0 Then
        ApplicationService.GenerateError("La Familia está duplicada.")
      End If
    End If
  End Sub

#End Region

End Class
