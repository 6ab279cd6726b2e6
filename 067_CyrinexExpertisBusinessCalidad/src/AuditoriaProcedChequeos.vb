' Business entity for audit checklist rows stored in tbAuditoriaProcedimientoChequeos. Validation
' sets an empty Puntos to 0 and raises an error when IDChequeo is empty. The update step gives
' added or modified rows an autonumeric IDauditoriaChequeo when they have none. SumaPuntos reads
' the view vfrmAuditoriaProcedimientoPuntos for one audit line and check type and returns its
' sumapuntos, or 0 when nothing comes back. Its two arguments travel together in
' infoAuditoriaDatos.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.Interfaces

''' <summary>
''' Checklist row of an audit line, stored in tbAuditoriaProcedimientoChequeos.
''' </summary>
Public Class AuditoriaProcedChequeos
   Inherits BusinessHelper

   ''' <summary>
   ''' Entity name handed to the base constructor, which ties this helper to that table.
   ''' </summary>
   Private Const cnEntidad As String = "tbAuditoriaProcedimientoChequeos"

   Public Sub New()
      MyBase.New(cnEntidad)
   End Sub

   Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      ' The base registration runs first, so this check is added after the inherited validation
      ' tasks.
      validateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedChequeos.ValidarDatosObligatorios)

   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      ' Empty points become 0 rather than an error; IDChequeo has no default and is required.
      If Length(data("Puntos")) = 0 Then data("Puntos") = 0
      ' Puntos has already been defaulted at this point, so only a missing IDChequeo can raise an
      ' error here.
      If Length(data("IDChequeo")) = 0 Then ApplicationService.GenerateError("El IDChequeo es un dato obligatorio.")
   End Sub

   Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AuditoriaProcedChequeos.AsignarValoresVacios)
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
      ' An id is assigned only when empty, on added or modified rows.
      If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
         If Length(data("IDauditoriaChequeo")) = 0 Then data("IDauditoriaChequeo") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric()

      End If
   End Sub

   <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
   Public Shared Function SumaPuntos(ByVal AuditoriaDatos As AuditoriaProcedChequeos.infoAuditoriaDatos, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Integer
      Dim puntos As Integer = 0
      Dim eng As New Cyrinex.Expertis.Engine.BE.DataEngine
      Dim fil As New Cyrinex.Expertis.Engine.Filter
      fil.Add("IDLineaAuditoria", FilterOperator.Equal, AuditoriaDatos.IDLineaAuditoria)
      fil.Add("TipoChequeo", FilterOperator.Equal, AuditoriaDatos.TipoChequeo)

      Dim dt As DataTable = eng.Filter("vfrmAuditoriaProcedimientoPuntos", fil)
      ' A Nothing table or one with no rows leaves puntos at 0. For example, a line with no checks
      ' of that type returns 0.
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
         ' Only the first row is read, so the view is expected to return the total already summed.
         puntos = CInt(dt.Rows(0)("sumapuntos"))
      End If

      Return puntos
   End Function

   ''' <summary>
   ''' Arguments for SumaPuntos, bundled into one object because a task takes a single data
   ''' value.
   ''' </summary>
   <Serializable()> _
   Public Class infoAuditoriaDatos
      Public IDLineaAuditoria As Integer
      Public TipoChequeo As Integer
   End Class
End Class
