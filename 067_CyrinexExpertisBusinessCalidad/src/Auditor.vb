' Master entity over table tbMaestroAuditor that extends the inherited validation with two row
' checks: IDAuditor must not be empty, and a row being inserted must not reuse an IDAuditor
' already stored.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.Interfaces

Public Class Auditor
   Inherits BusinessHelper

   ''' <summary>
   ''' Table name passed to the base constructor; every instance, including the one built inside
   ''' ValidarClavePrimaria, reads and writes this table.
   ''' </summary>
   Private Const cnEntidad As String = "tbMaestroAuditor"

   Public Sub New()
      MyBase.New(cnEntidad)
   End Sub

   Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf Auditor.ValidarDatosObligatorios)
      validateProcess.AddTask(Of DataRow)(AddressOf Auditor.ValidarClavePrimaria)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      If Length(data("IDAuditor")) = 0 Then ApplicationService.GenerateError("El Auditor es un dato obligatorio.")
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      ' Only inserted rows are checked, because a modified row would find its own stored record by
      ' key.
      If data.RowState = DataRowState.Added Then
         Dim objAuditor As New Auditor
         ' Any row returned for this key, for example an 'A1' that is already stored, raises the
         ' duplicate-code error.
         Dim dt As DataTable = objAuditor.SelOnPrimaryKey(data("IDAuditor"))
         If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ApplicationService.GenerateError("El Código introducido ya existe.")
         End If
      End If
   End Sub

End Class
