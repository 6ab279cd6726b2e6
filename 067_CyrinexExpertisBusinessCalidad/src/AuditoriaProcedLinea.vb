' Line entity over tbAuditoriaProcedimientoLinea that links a procedure to an audit with planned
' and actual dates. Validation requires the procedure, the audit and both dates, and it fills
' empty scores with zero. On update, each row gets an autonumber id if it lacks one. The row is
' then written and marked updated through the shared General.Comunes tasks. Finally it seeds its
' checklist with one AuditoriaProcedChequeos row for each check that ProcedimientoChequeo lists
' for the procedure.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.Interfaces

Public Class AuditoriaProcedLinea
   Inherits BusinessHelper

   Private Const cnEntidad As String = "tbAuditoriaProcedimientoLinea"

   Public Sub New()
      MyBase.New(cnEntidad)
   End Sub

   Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedLinea.ValidarDatosObligatorios)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      If Length(data("IDProcedimiento")) = 0 Then ApplicationService.GenerateError("El Procedimiento es un dato obligatorio.")
      If Length(data("IDAuditoria")) = 0 Then ApplicationService.GenerateError("La Auditoria es un dato obligatorio.")
      If Length(data("FechaPrevista")) = 0 Then ApplicationService.GenerateError("La Fecha Prevista es un dato obligatorio.")
      If Length(data("FechaReal")) = 0 Then ApplicationService.GenerateError("La Fecha Real es un dato obligatorio.")
      ' Unlike the fields above, empty scores are not errors: validation itself writes 0 into the
      ' row, so a line saved after validation carries 0 instead of an empty value.
      If Length(data("PuntosCalidad")) = 0 Then data("PuntosCalidad") = 0
      If Length(data("PuntosImplantacion")) = 0 Then data("PuntosImplantacion") = 0
   End Sub

   Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      ' Order matters. The id is assigned before UpdateEntityRow writes the row, and the checklist
      ' task runs last so it can copy IDLineaAUDITORIA into each child row.
      updateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedLinea.AsignarValoresVacios)
      updateProcess.AddTask(Of DataRow)(AddressOf General.Comunes.UpdateEntityRow)
      updateProcess.AddTask(Of DataRow)(AddressOf General.Comunes.MarcarComoActualizado)
      updateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedLinea.AsignarRegEnAudirProcChequeo)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
         ' Rows that already have IDLineaAUDITORIA keep it; only an empty id is replaced by a
         ' fresh autonumber.
         If Length(data("IDLineaAUDITORIA")) = 0 Then data("IDLineaAUDITORIA") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric()
      End If
   End Sub

   ''' <summary>
   ''' Adds one checklist row per check of the line's procedure, each with its own autonumber id.
   ''' It runs for every row passed to update, whatever its state, but writes nothing when the line
   ''' already has checklist rows. A procedure with no checks writes nothing.
   ''' </summary>
   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub AsignarRegEnAudirProcChequeo(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      Dim ProcChequeo As New ProcedimientoChequeo
      Dim dt As DataTable = ProcChequeo.Filter(New FilterItem("IDProcedimiento", FilterOperator.Equal, data("IDProcedimiento")))
      ' These are the checklist rows already stored for this line. Any found means the line was
      ' seeded before, so a later update does not duplicate them.
      Dim Existentes As DataTable = New AuditoriaProcedChequeos().Filter(New FilterItem("IDLineaAUDITORIA", FilterOperator.Equal, data("IDLineaAUDITORIA")))
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso (Existentes Is Nothing OrElse Existentes.Rows.Count = 0) Then
         Dim AuditoriaChequeos As New AuditoriaProcedChequeos
         Dim AuditChequeo As DataTable = AuditoriaChequeos.AddNew()
         Dim dr As DataRow
         For Each dr In dt.Select()
            Dim NewRow As DataRow = AuditChequeo.NewRow
            NewRow("IDauditoriaChequeo") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric()
            NewRow("IDLineaAUDITORIA") = data("IDLineaAUDITORIA")
            NewRow("IDChequeo") = dr("IDChequeo")
            AuditChequeo.Rows.Add(NewRow)
         Next
         ' The children are saved in their own UpdateTable call, separate from the line row
         ' handled by UpdateEntityRow. For example, a procedure with checks 3 and 7 yields two
         ' rows, each with a new IDauditoriaChequeo and this line's id.
         Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(AuditChequeo)
      End If


   End Sub

End Class
