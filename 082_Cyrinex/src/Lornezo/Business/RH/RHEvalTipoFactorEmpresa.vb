' Business entity for the link between a company and a factor type. Deleting a link removes that
' company's factor links for every factor of that type. Validation requires both keys and rejects
' a pair that already exists. Inserting a link copies the type's factors into the company. It
' follows the same pattern as RHEvalFactorEmpresa one level higher. Its delete task deletes
' through RHEvalFactorEmpresa, which registers its own delete task for the company value links.
' New links are handed to ProcesoEvaluacionPorEmpresa with the Factor copy mode.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  Public Class RHEvalTipoFactorEmpresa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalTipoFactorEmpresa"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
      MyBase.RegisterDeleteTasks(deleteProcess)
      deleteProcess.AddTask(Of DataRow)(AddressOf DeleteEvalFactorEmpresa)
    End Sub

    ''' <summary>
    ''' Collects the IDFactor of each factor with the deleted row's IDTipoFactor into an OR group
    ''' and combines that group with IDEmpresa. For example, type T with factors F1 and F2 for
    ''' company E1 selects links (E1,F1) and (E1,F2) for deletion. Delete is skipped when nothing
    ''' matches.
    ''' </summary>
    <Task()> Public Shared Sub DeleteEvalFactorEmpresa(ByVal dr As DataRow, ByVal services As ServiceProvider)
      Dim objFactor As New RHEvalFactor
      Dim dtFactor As DataTable = objFactor.Filter(New StringFilterItem("IDTipoFactor", dr("IDTipoFactor")))
      Dim fltFactorEmpresa As Filter
      Dim filtro As New Filter(FilterUnionOperator.Or)

      If Not dtFactor Is Nothing AndAlso dtFactor.Rows.Count > 0 Then
        For Each drFactor As DataRow In dtFactor.Rows
          filtro.Add(New StringFilterItem("IDFactor", drFactor("IDFactor")))
        Next
      End If

      fltFactorEmpresa = New Filter
      fltFactorEmpresa.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
      fltFactorEmpresa.Add(filtro)

      Dim objFactorEmpresa As New RHEvalFactorEmpresa
      Dim dtFactorEmpresa As DataTable = objFactorEmpresa.Filter(fltFactorEmpresa)

      If Not dtFactorEmpresa Is Nothing AndAlso dtFactorEmpresa.Rows.Count > 0 Then
        objFactorEmpresa.Delete(dtFactorEmpresa)
      End If
    End Sub


    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
      If Length(data("IDTipoFactor")) = 0 Then ApplicationService.GenerateError("El Tipo Factor es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Checked only for added rows. Any row returned by SelOnPrimaryKey for (IDEmpresa,
    ''' IDTipoFactor) means the pair already exists.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        Dim objRHEvalTipoFactorEmpresa As New RHEvalTipoFactorEmpresa
        Dim dtRHEvalTipoFactorEmpresa As DataTable

        dtRHEvalTipoFactorEmpresa = objRHEvalTipoFactorEmpresa.SelOnPrimaryKey(data("IDEmpresa"), data("IDTipoFactor"))

        If Not dtRHEvalTipoFactorEmpresa Is Nothing AndAlso dtRHEvalTipoFactorEmpresa.Rows.Count > 0 Then
          ApplicationService.GenerateError("Ya existe ese Tipo Factor, con esa Empresa, en la base de datos.")
        End If
      End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf CopiaFactor)
    End Sub

    ''' <summary>
    ''' Copies only on insert, passing IDTipoFactor as the key with the Factor mode, so the copy is
    ''' not repeated when an existing link is edited.
    ''' </summary>
    <Task()> Public Shared Sub CopiaFactor(ByVal dr As DataRow, ByVal services As ServiceProvider)
      If dr.RowState = DataRowState.Added Then
        Dim odata As New ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
        ProcesoEvaluacionPorEmpresa.enumCopiar.Factor, _
         dr("IDEmpresa"), _
         dr("IDTipoFactor"))
        ProcessServer.ExecuteTask(Of ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa) _
        (AddressOf ProcesoEvaluacionPorEmpresa.CopiarEvaluacionEnEmpresa, odata, services)

      End If
    End Sub

  End Class
End Namespace
