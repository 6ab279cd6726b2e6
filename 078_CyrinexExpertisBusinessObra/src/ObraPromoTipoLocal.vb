' Business object for unit types in tbObraPromoTipoLocal. Its rules recompute the sale amount and
' the total over built units whenever one of the three prices changes, and reapply tax through
' GeneralObras.AplicarIva when the price or the IVA type changes. Updates are delegated to
' ObraCabecera.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Engine.DAL.SQLGenerator
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraPromoTipoLocal
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraPromoTipoLocal"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ' Para que, al actualizar por detras, actualice las Ventas de esta obra
    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            Return BusinessHelper.CreateBusinessObject("ObraCabecera")
        End Get
    End Property

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim Rules As New BusinessRules

        ' The housing, garage and storage prices share one handler, so a change to any of them
        ' recomputes all totals.
        Rules.Add("PrecioViviendaA", AddressOf CambioPrecios)
        Rules.Add("PrecioGarajeA", AddressOf CambioPrecios)
        Rules.Add("PrecioTrasteroA", AddressOf CambioPrecios)
        Rules.Add("IDTipoIva", AddressOf CambioTipoIVA)

        Return Rules
    End Function

    <Task()> Private Shared Sub CambioPrecios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value is written first so that the sum below already includes it.
        data.Current(data.ColumnName) = data.Value
        If IsNumeric(data.Current(data.ColumnName)) Then
            ' Example: prices 100000, 15000 and 5000 give ImpVentaA 120000, with an empty price
            ' taken as 0.
            data.Current("ImpVentaA") = Nz(data.Current("PrecioViviendaA"), 0) + Nz(data.Current("PrecioGarajeA"), 0) + Nz(data.Current("PrecioTrasteroA"), 0)

            ' Example: 120000 with QConstruida 4 gives TotalLocales 480000.
            data.Current("TotalLocales") = data.Current("ImpVentaA") * Nz(data.Current("QConstruida"), 0)

            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.AplicarIva, data.Current, services)
        Else
            ' The non-numeric value has already been written to the row before the error is
            ' raised.
            ApplicationService.GenerateError("Campo no numérico.")
        End If
    End Sub


    <Task()> Private Shared Sub CambioTipoIVA(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ' Tax is reapplied only when an IVA type is set.
        If Length(data.Current("IDTipoIVA")) > 0 Then ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.AplicarIva, data.Current, services)
    End Sub

End Class
