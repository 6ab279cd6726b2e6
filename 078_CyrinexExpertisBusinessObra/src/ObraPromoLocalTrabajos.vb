' Business object for the link between a local and a work (tbObraPromoLocalTrabajos). ADDTrabajo
' takes a local and a table of work rows and validates them with ValidarDatos. It then saves the
' work rows through the business object named ObraTrabajo and writes one link row pairing the
' local with the IDTrabajo of the first work row.
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ObraPromoLocalTrabajos
 Inherits BusinessHelper


#Region "Campos de la entidad"

 Private Const cnEntidad As String = "tbObraPromoLocalTrabajos"

#End Region


#Region " Constructor "

 Public Sub New()
  MyBase.New(cnEntidad)
 End Sub

#End Region


#Region "Tareas"

 <Serializable()> _
 Public Class datosADDTrabajo
  Public IDLocal As Integer
  Public dtTrabajo As DataTable
  Public Sub New(ByVal IDLocal As Integer, ByVal dtTrabajo As DataTable)
   Me.IDLocal = IDLocal
   Me.dtTrabajo = dtTrabajo
  End Sub
 End Class

 <Task()> Public Shared Sub ADDTrabajo(ByVal data As datosADDTrabajo, ByVal services As ServiceProvider)
  If (Not data Is Nothing AndAlso Not data.dtTrabajo Is Nothing AndAlso data.dtTrabajo.Rows.Count > 0) Then
   ' Validation runs before either Update, so a missing or duplicate key is reported before
   ' anything is written.
   ProcessServer.ExecuteTask(Of datosADDTrabajo)(AddressOf ValidarDatos, data, services)
   Dim dtTrabajo As DataTable
   Dim obj As BusinessHelper = CreateBusinessObject("ObraTrabajo")
   ' The table is renamed to match the business object that saves it.
   data.dtTrabajo.TableName = "ObraTrabajo"
   obj.Update(data.dtTrabajo)
   Dim objT As New ObraPromoLocalTrabajos
   dtTrabajo = objT.AddNewForm()
   dtTrabajo.Rows(0)("IDLocal") = data.IDLocal
   dtTrabajo.Rows(0)("IDTrabajo") = data.dtTrabajo.Rows(0)("IDTrabajo")
   objT.Update(dtTrabajo)
  End If
 End Sub

 <Task()> Public Shared Sub ValidarDatos(ByVal data As datosADDTrabajo, ByVal services As ServiceProvider)
  If Length(data.IDLocal) = 0 Then ApplicationService.GenerateError("El Local es un dato obligatorio.")
  If Length(data.dtTrabajo.Rows(0)("IDTrabajo")) = 0 Then ApplicationService.GenerateError("El Trabajo es un dato obligatorio.")
  ' The lookup uses local and work together. The same work can be linked to other locals, but only
  ' once to this one.
  Dim dttrabajo As DataTable = New ObraPromoLocalTrabajos().SelOnPrimaryKey(data.IDLocal, data.dtTrabajo.Rows(0)("IDTrabajo"))
  If Not dttrabajo Is Nothing AndAlso dttrabajo.Rows.Count > 0 Then
   ApplicationService.GenerateError("Ya existe este Trabajo en el Local.")
  End If
 End Sub

#End Region

End Class
