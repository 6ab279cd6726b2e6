' Business entity for operator evaluations. Validation requires an operator and a date. On insert,
' a row gets an auto-numeric IDEvaluacion when it has none, and an NEvaluacion counted per
' operator. NuevaEvaluacion builds and saves a header row from a dataNuevaEvaluacion and writes
' the generated key back into that object. It then runs ADDLineasEvaluacion, which creates one
' RHEvalOperarioLinea per value the company has in RHEvalValorEmpresa. The header is saved first
' because every line is keyed by its IDEvaluacion.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business

Namespace Expertis.Business.RH
  Public Class RHEvalOperario
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalOperario"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El Operario es un dato obligatorio.")
      If Length(data("Fecha")) = 0 Then ApplicationService.GenerateError("La Fecha Evaluación es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
      updateProcess.AddTask(Of DataRow)(AddressOf CalcularNumeroValoracion)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        If Length(data("IDEvaluacion")) = 0 Then
          data("IDEvaluacion") = AdminData.GetAutoNumeric
        End If
      End If
    End Sub

    ''' <summary>
    ''' Numbers a new evaluation by counting the operator's evaluations returned by Filter and
    ''' adding one. For example, three stored rows give NEvaluacion 4, and no rows give 1.
    ''' </summary>
    <Task()> Public Shared Sub CalcularNumeroValoracion(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        Dim Dt As DataTable
        Dt = New RHEvalOperario().Filter(New StringFilterItem("IDOperario", data("IDOperario")))
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
          data("NEvaluacion") = Dt.Rows.Count + 1
        Else
          data("NEvaluacion") = 1
        End If
      End If
    End Sub


    ''' <summary>
    ''' Carries input and output for NuevaEvaluacion. The caller fills the public fields, and
    ''' IDResponsable is optional. IDEvaluacion is written by NuevaEvaluacion after the header is
    ''' saved.
    ''' </summary>
    <Serializable()> _
Public Class dataNuevaEvaluacion
      Public IDOperario As String
      Public IDEmpresa As String
      Public IDSeccion As String
      Public IDResponsable As String
      Public Fecha As String
      Friend IDEvaluacion As Integer   '-----> IDEvaluacion de salida 
      Public Sub New(ByVal IDOperario As String, _
                      ByVal IDEmpresa As String, ByVal IDSeccion As String)
        Me.IDOperario = IDOperario
        Me.IDEmpresa = IDEmpresa
        Me.IDSeccion = IDSeccion
        ' Fecha is a String, so today's date is stored in its string form under Option Strict Off.
        ' It is later assigned to the Fecha column of the header row.
        Fecha = Date.Today
      End Sub
    End Class


    <Task()> Public Shared Sub NuevaEvaluacion(ByVal data As dataNuevaEvaluacion, ByVal services As ServiceProvider)
      Dim dtEvaluacio As DataTable
      Dim objEvaluacion As New RHEvalOperario
      ' AddNewForm supplies the table whose first row is filled here. The key is assigned before
      ' saving so it can be copied back into data afterwards.
      dtEvaluacio = objEvaluacion.AddNewForm
      dtEvaluacio.Rows(0).Item("IDEvaluacion") = AdminData.GetAutoNumeric
      dtEvaluacio.Rows(0).Item("IDOperario") = data.IDOperario
      dtEvaluacio.Rows(0).Item("IDEmpresa") = data.IDEmpresa
      dtEvaluacio.Rows(0).Item("IDSeccion") = data.IDSeccion
      If Length(data.IDResponsable) > 0 Then dtEvaluacio.Rows(0).Item("IDResponsable") = data.IDResponsable
      dtEvaluacio.Rows(0).Item("Fecha") = data.Fecha
      objEvaluacion.Update(dtEvaluacio)
      data.IDEvaluacion = dtEvaluacio.Rows(0).Item("IDEvaluacion")

      ' Runs after Update, so data.IDEvaluacion already holds the saved header's key for the lines
      ' to reference.
      ProcessServer.ExecuteTask(Of dataNuevaEvaluacion)(AddressOf ADDLineasEvaluacion, data, services)
    End Sub

    <Task()> Public Shared Sub ADDLineasEvaluacion(ByVal data As dataNuevaEvaluacion, ByVal services As ServiceProvider)
      Dim dtValoresEmpresa As DataTable
      Dim dtLlineasEvaluacion As DataTable
      Dim drLinea As DataRow
      Dim drValor As DataRow

      ' Each value linked to the company becomes one line. With no linked values, no lines are
      ' created and nothing is saved.
      dtValoresEmpresa = New RHEvalValorEmpresa().Filter(New StringFilterItem("IDEmpresa", data.IDEmpresa))

      If Not dtValoresEmpresa Is Nothing AndAlso dtValoresEmpresa.Rows.Count > 0 Then
        Dim objOperarioLinea As New RHEvalOperarioLinea
        dtLlineasEvaluacion = objOperarioLinea.AddNew

        For Each drValor In dtValoresEmpresa.Rows
          drLinea = dtLlineasEvaluacion.NewRow
          drLinea("IDEvaluacion") = data.IDEvaluacion
          drLinea("IDValor") = drValor("IDValor")
          ' Adds a new row built from drLinea's values rather than drLinea itself, so the row from
          ' each NewRow call stays detached.
          dtLlineasEvaluacion.Rows.Add(drLinea.ItemArray)
        Next

        BusinessHelper.UpdateTable(dtLlineasEvaluacion)
      End If
    End Sub

  End Class
End Namespace
