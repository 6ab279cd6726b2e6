' Business object for a local's due-date lines (tbObraPromoLocalVencimiento). Deleting a line
' marked Facturado is refused. Two business rules react to field edits: changing ImpVencimientoA
' or IDTipoIVA sets ImpVentaA from the amount. GeneralObras.AplicarIva then recomputes the tax
' figures on the current row.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ObraPromoLocalVencimiento
 Inherits BusinessHelper


#Region " Campos de la entidad "

 Private Const cnEntidad As String = "tbObraPromoLocalVencimiento"

#End Region


#Region " Constructor "

 Public Sub New()
  MyBase.New(cnEntidad)
 End Sub

#End Region


#Region "Registrar tareas"

 Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
  MyBase.RegisterDeleteTasks(deleteProcess)
  deleteProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroFacturado)
 End Sub

#End Region


#Region "Tareas"

 <Task()> Public Shared Sub ValidarRegistroFacturado(ByVal data As DataRow, ByVal services As ServiceProvider)
  If CBool(data("Facturado")) Then ApplicationService.GenerateError("No se puede borrar esta línea. Está Facturada.")
 End Sub

 Public Overrides Function GetBusinessRules() As BusinessRules
  Dim oBrl As New BusinessRules

  oBrl.Add("ImpVencimientoA", AddressOf CambioImporte)
  oBrl.Add("IDTipoIVA", AddressOf CambioTipoIVA)

  Return oBrl
 End Function

 <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
  ' An empty new value leaves the row untouched. The edited column is written before AplicarIva
  ' runs because AplicarIva works on the current row, and this way it sees the new amount rather
  ' than the old one.
  If Length(data.Value) > 0 Then
   data.Current("ImpVentaA") = data.Value
   data.Current(data.ColumnName) = data.Value
   ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.AplicarIva, data.Current, services)
  End If
 End Sub

 <Task()> Public Shared Sub CambioTipoIVA(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
  If Length(data.Value) > 0 Then
   ' A tax type change resets ImpVentaA to the line's current amount, so the tax is recalculated
   ' on that amount under the new type.
   data.Current("ImpVentaA") = data.Current("ImpVencimientoA")
   data.Current(data.ColumnName) = data.Value
   ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.AplicarIva, data.Current, services)
  End If
 End Sub

#End Region

End Class
