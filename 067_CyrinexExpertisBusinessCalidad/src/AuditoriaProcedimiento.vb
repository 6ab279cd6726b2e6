' Audit-procedure entity over tbAuditoriaProcedimiento whose code, IDAuditoria, can come from a
' numbering counter. When a row is created, it gets a default counter from
' AsignarContadorPredeterminado. Validation demands the audit code and the start and end dates,
' and it rejects a duplicate code on insert. On update, an inserted row takes its code from the
' counter when it has one, and the code is checked against stored records again. The counter logic
' itself lives in General.Contador and is reached through ProcessServer.ExecuteTask.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.Interfaces

Public Class AuditoriaProcedimiento
   Inherits BusinessHelper

   Private Const cnEntidad As String = "tbAuditoriaProcedimiento"

   Public Sub New()
      MyBase.New(cnEntidad)
   End Sub

   Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedimiento.ValidarDatosObligatorios)
      validateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedimiento.ValidarClavePrimaria)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      If Length(data("IDAuditoria")) = 0 Then ApplicationService.GenerateError("La Auditoria es un dato obligatorio.")
      If Length(data("FechaInicio")) = 0 Then ApplicationService.GenerateError("La Fecha Inicio es un dato obligatorio.")
      If Length(data("FechaFin")) = 0 Then ApplicationService.GenerateError("La Fecha Fin es un dato obligatorio.")
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      ' Only inserted rows are checked, passing IDAuditoria as the key value to look up.
      If data.RowState = DataRowState.Added Then
         Dim objAuditProcedim As New Calidad.AuditoriaProcedimiento
         Dim dt As DataTable = objAuditProcedim.SelOnPrimaryKey(data("IDAuditoria"))
         If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ApplicationService.GenerateError("El Código introducido ya existe.")
         End If
      End If
   End Sub

   Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterAddnewTasks(addnewProcess)
      addnewProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedimiento.FillDefaultValues)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

      ' Delegates to AsignarContadorPredeterminado through ProcessServer, so the same task can
      ' also be run from ValidarPorContador on update.
      Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AuditoriaProcedimiento.AsignarContadorPredeterminado, data, services)

   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      Dim ObjContador As New General.Contador

      ' The row, entity name and field name travel together to LoadDefaultCounterValue.
      ' ValidarPorContador calls this task only when IDContador is empty and reads IDContador
      ' straight after, so the loaded default is expected on that row field.
      Dim dataContador As New General.Contador.DatosDefaultCounterValue
      dataContador.row = data
      dataContador.EntityName = "AuditoriaProcedimiento"
      dataContador.FieldName = "IDAuditoria"

      Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of General.Contador.DatosDefaultCounterValue)(AddressOf General.Contador.LoadDefaultCounterValue, dataContador, services)
   End Sub


   Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedimiento.ValidarPorContador)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      ' Only inserted rows get a code; modified rows pass through unchanged.
      If data.RowState = DataRowState.Added Then
         If Length(data("IDAuditoria")) = 0 Then
            ' Example: a new row with empty IDAuditoria and empty IDContador first receives the
            ' default counter and then its code from CounterValueID. If the code is still empty,
            ' no usable counter exists and an error is raised.
            If Length(data("IDContador")) = 0 Then
               Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AuditoriaProcedimiento.AsignarContadorPredeterminado, data, services)
            End If
            data("IDAuditoria") = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, data("IDContador"), services)
            If Length(data("IDAuditoria")) = 0 Then
               ApplicationService.GenerateError("No existe un contador bien configurado para esta entidad.")
            End If
         Else
            ' A typed code is overwritten whenever a counter is set, so with IDContador present
            ' the user's value gives way to the counter's value; without a counter the typed code
            ' is kept.
            If Length(data("IdContador")) > 0 Then
               data("IDAuditoria") = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, data("IDContador"), services)
            End If
            ' The resulting code is looked up through AuditoriaProcedimiento, and a row found there
            ' raises an error.
            Dim objProcedimiento As New Calidad.AuditoriaProcedimiento
            Dim dt As DataTable = objProcedimiento.SelOnPrimaryKey(data("IDAuditoria"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
               ApplicationService.GenerateError("LA Auditoria '|' ya existe en la Base de Datos.", data("IDAuditoria"))
            End If
         End If
      End If
   End Sub

End Class
