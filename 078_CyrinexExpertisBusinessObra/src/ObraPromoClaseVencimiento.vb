' Business object for the tbObraPromoClaseVencimiento table. Its validate process adds two checks
' to the inherited ones, both only for rows in Added state. IDPromoClaseVencimiento must be filled
' in, and it must not already exist among stored rows.
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ObraPromoClaseVencimiento
 Inherits BusinessHelper


#Region "Campos de la entidad"

 Private Const cnEntidad As String = "tbObraPromoClaseVencimiento"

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

 ''' <summary>
 ''' Declared Friend, unlike the equivalent tasks in ObraPromoClaseLocal, so only code in the same
 ''' assembly can call it directly.
 ''' </summary>
 <Task()> Friend Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
 If data.RowState = DataRowState.Added Then
  Dim strIDPromoClaseVencimiento As String = Length(data("IDPromoClaseVencimiento"))
  If strIDPromoClaseVencimiento = 0 Then ApplicationService.GenerateError("Clase Vencimiento es un dato obligatorio.")
 End If
 End Sub

 <Task()> Friend Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
 If data.RowState = DataRowState.Added Then
  Dim objPrm As New ObraPromoClaseVencimiento
  ' A new instance is used because the task is Shared. Finding any row under the new key makes the
  ' insert an error, and the key is reported with the message.
  Dim dt As DataTable = objPrm.SelOnPrimaryKey(data("IDPromoClaseVencimiento"))
  If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("La Clase Vencimiento | ya existe.", data("IDPromoClaseVencimiento"))
 End If
 End Sub

#End Region

End Class
