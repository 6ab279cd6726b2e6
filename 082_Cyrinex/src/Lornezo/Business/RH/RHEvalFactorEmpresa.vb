' Business entity for the link between a company and an evaluation factor. Deleting a link removes
' that company's value links for the factor's values. Validation requires both keys and rejects a
' pair that already exists. Inserting a link copies the factor's values into the company. Each
' override of a Register*Tasks method keeps the base tasks and then appends its own shared task,
' which receives the DataRow being processed. Insertion is handed to ProcesoEvaluacionPorEmpresa
' with the Valor copy mode.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  Public Class RHEvalFactorEmpresa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalFactorEmpresa"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
      MyBase.RegisterDeleteTasks(deleteProcess)
      deleteProcess.AddTask(Of DataRow)(AddressOf DeleteEvalValorEmpresa)
    End Sub

    ''' <summary>
    ''' Reads every RHEvalValor of the deleted row's IDFactor and gathers their IDValor keys into an
    ''' OR group. It then combines that group with the row's IDEmpresa to select the company value
    ''' links to delete. For example, a factor with values 7 and 9 for company E1 selects links
    ''' (E1,7) and (E1,9). Delete is skipped when the filter returns no rows.
    ''' </summary>
    <Task()> Public Shared Sub DeleteEvalValorEmpresa(ByVal dr As DataRow, ByVal services As ServiceProvider)
      Dim objValor As New RHEvalValor
      Dim dtValor As DataTable = objValor.Filter(New StringFilterItem("IDFactor", dr("IDFactor")))
      Dim fltValorEmpresa As Filter
      Dim filtro As New Filter(FilterUnionOperator.Or)

      If Not dtValor Is Nothing AndAlso dtValor.Rows.Count > 0 Then
        For Each drValor As DataRow In dtValor.Rows
          filtro.Add(New StringFilterItem("IDValor", drValor("IDValor")))
        Next
      End If

      fltValorEmpresa = New Filter
      fltValorEmpresa.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
      fltValorEmpresa.Add(filtro)

      Dim objValorEmpresa As New RHEvalValorEmpresa
      Dim dtValorEmpresa As DataTable = objValorEmpresa.Filter(fltValorEmpresa)

      If Not dtValorEmpresa Is Nothing AndAlso dtValorEmpresa.Rows.Count > 0 Then
        objValorEmpresa.Delete(dtValorEmpresa)
      End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
      If Length(data("IDFactor")) = 0 Then ApplicationService.GenerateError("El Factor es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Runs only for newly added rows, because an existing row keeps the key it already has. Any
    ''' row found by SelOnPrimaryKey for (IDEmpresa, IDFactor) raises the duplicate error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        Dim objRHEvalFactorEmpresa As New RHEvalFactorEmpresa
        Dim dtRHEvalFactorEmpresa As DataTable

        dtRHEvalFactorEmpresa = objRHEvalFactorEmpresa.SelOnPrimaryKey(data("IDEmpresa"), data("IDFactor"))

        If Not dtRHEvalFactorEmpresa Is Nothing AndAlso dtRHEvalFactorEmpresa.Rows.Count > 0 Then
          ApplicationService.GenerateError("Ya existe ese Factor, con esa Empresa, en la base de datos.")
        End If
      End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf CopiaValor)
    End Sub

    ''' <summary>
    ''' Only a newly inserted link triggers the copy, so editing an existing link does not repeat
    ''' it. The row's IDEmpresa and IDFactor are passed together with the Valor mode.
    ''' </summary>
    <Task()> Public Shared Sub CopiaValor(ByVal dr As DataRow, ByVal services As ServiceProvider)
      If dr.RowState = DataRowState.Added Then
        Dim odata As New ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
        ProcesoEvaluacionPorEmpresa.enumCopiar.Valor, _
        dr("IDEmpresa"), _
        dr("IDFactor"))
        ProcessServer.ExecuteTask(Of ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa) _
        (AddressOf ProcesoEvaluacionPorEmpresa.CopiarEvaluacionEnEmpresa, odata, services)

      End If
    End Sub

  End Class
End Namespace
