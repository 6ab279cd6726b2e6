' Business object for the due-date plan (tbObraPromoVencimiento), holding two business rules.
' Editing NumEfectos splits the part of the sale amount not yet scheduled evenly over that many
' installments and stores the result in ImporteA. Choosing a due-date class for a retained due
' date fills ImporteA with the negated amount credited for the local's advance refunds.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraPromoVencimiento
 Inherits BusinessHelper


#Region "Campos de la entidad"

 Private Const cnEntidad As String = "tbObraPromoVencimiento"

#End Region

#Region " Constructor "

 Public Sub New()
  MyBase.New(cnEntidad)
 End Sub

#End Region

#Region "Registrar tareas"

 Public Overrides Function GetBusinessRules() As BusinessRules
  Dim oBrl As New BusinessRules

  oBrl.Add("NumEfectos", AddressOf CambioNumEfectos)
  oBrl.Add("IDPromoClaseVencimiento", AddressOf CambioIDPromoClaseVencimiento)

  Return oBrl
 End Function


 <Task()> Private Shared Sub CambioNumEfectos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
  If IsNumeric(data.Value) Then
   ' Zero is replaced by 1 so the division below has a nonzero divisor. For example, ImpVentaA
   ' 1000, TotalImporteCadencia 400 and 3 installments give ImporteA 200. Without a positive
   ' ImpVentaA in the context, ImporteA is set to 0.
   If data.Value = 0 Then data.Value = 1
   If data.Context.ContainsKey("ImpVentaA") AndAlso data.Context("ImpVentaA") > 0 Then
    Dim TotalImporteProgramados As Double = 0
    If data.Context.ContainsKey("TotalImporteCadencia") Then TotalImporteProgramados = data.Context("TotalImporteCadencia")
    data.Current("ImporteA") = Math.Abs(data.Context("ImpVentaA") - TotalImporteProgramados) / data.Value
   Else
    data.Current("ImporteA") = 0
   End If
  Else
   ApplicationService.GenerateError("Campo no numérico.")
  End If
 End Sub

 <Task()> Private Shared Sub CambioIDPromoClaseVencimiento(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
  If data.Current("TipoVencimiento") = enumcvTipoVencimiento.Retenido Then
   Dim dt As DataTable = New BE.DataEngine().Filter("vNegAbonoAnticiposPorAnulacionPorLocal", New NumberFilterItem("IDLocal", data.Current("IDLocal")), , , False)
   If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
    ' Only the first row of the view is used. A credited 250 becomes -250, and if no row is found
    ' ImporteA keeps its value.
    data.Current("ImporteA") = -dt.Rows(0)("ImpAbonadoA")
   End If
  End If
 End Sub
#End Region
End Class
