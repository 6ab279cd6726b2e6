' Business rules for factor types stored in tbRHEvalTipoFactor. Validation calls the base
' registration and then adds two tasks. The first requires grouping, description and order. The
' second looks up IDTipoFactor through a new instance of this same class and raises an error if a
' row already holds it. No update tasks are added here.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  ''' <summary>
  ''' Factor type, not tied to a company. Grouping, description and order are required, and a
  ''' repeated IDTipoFactor is rejected.
  ''' </summary>
  Public Class RHEvalTipoFactor
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalTipoFactor"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
      ' Registered after the required-field check.
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDEvalAgrup")) = 0 Then ApplicationService.GenerateError("La Agrupación es un dato obligatorio.")
      If Length(data("DescTipoFactor")) = 0 Then ApplicationService.GenerateError("La descripción del Tipo Factor es un dato obligatorio.")
      ' Orden is checked only for presence, not for its value or for repeats.
      If Length(data("Orden")) = 0 Then ApplicationService.GenerateError("El Orden del Tipo Factor es un dato obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' Only new rows are checked. The key here is IDTipoFactor alone, unlike the per-company
      ' tables.
      If data.RowState = DataRowState.Added Then
        ' A separate instance is created because this task is Shared and has no Me to query with.
        Dim objRHEvalTipoFactor As New RHEvalTipoFactor
        Dim dtRHEvalFactor As DataTable

        dtRHEvalFactor = objRHEvalTipoFactor.SelOnPrimaryKey(data("IDTipoFactor"))

        ' Nothing and an empty table both count as free. One or more returned rows means the key
        ' is taken.
        If Not dtRHEvalFactor Is Nothing AndAlso dtRHEvalFactor.Rows.Count > 0 Then
          ApplicationService.GenerateError("El Tipo Factor ya existe en la base de datos.")
        End If
      End If
    End Sub

  End Class
End Namespace
