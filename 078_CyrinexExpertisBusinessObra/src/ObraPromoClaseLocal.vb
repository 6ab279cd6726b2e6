' Business object for the tbObraPromoClaseLocal table. Its validate process adds two checks to the
' inherited ones. IDClaseLocal must be filled in, and no stored row may already hold that key.
' Both checks act only on rows in Added state, so edits to existing rows pass through without
' them.
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ObraPromoClaseLocal
 Inherits BusinessHelper


#Region " Campos de la entidad "

 Private Const cnEntidad As String = "tbObraPromoClaseLocal"

#End Region


#Region " Constructor "

 Public Sub New()
  MyBase.New(cnEntidad)
 End Sub

#End Region


#Region "Registrar tareas"

 Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
  MyBase.RegisterValidateTasks(validateProcess)
  validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
  validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
 End Sub

#End Region

#Region " Tareas "

 <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
  If data.RowState = DataRowState.Added Then
   Dim strIDClaseLocal As String = Length(data("IDClaseLocal"))
   If strIDClaseLocal = 0 Then ApplicationService.GenerateError("Clase Local es un dato obligatorio.")
  End If
 End Sub

 <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
  If data.RowState = DataRowState.Added Then
   Dim objPrm As New ObraPromoClaseLocal
   ' A new instance is created for the key lookup because the task is Shared. A returned table
   ' with any row means the key is already taken, and the offending value is passed to the error
   ' along with the message.
   Dim dt As DataTable = objPrm.SelOnPrimaryKey(data("IDClaseLocal"))
   If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("La Clase Local | ya existe.", data("IDClaseLocal"))
  End If
 End Sub

#End Region

End Class
