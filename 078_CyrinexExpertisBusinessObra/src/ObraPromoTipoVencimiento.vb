' Payment types for a sale in tbObraPromoTipoVencimiento, with one rule: changing NumEfectos
' spreads the amount still to be paid evenly across the effects. Text comparison applies to string
' comparisons in this file.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Engine.DAL.SQLGenerator
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraPromoTipoVencimiento
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraPromoTipoVencimiento"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules

        rules.Add("NumEfectos", AddressOf CambioNumEfectos)

        Return rules
    End Function

    <Task()> Private Shared Sub CambioNumEfectos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If IsNumeric(data.Value) Then
            ' Zero is turned into 1 so the division below cannot divide by zero.
            If data.Value = 0 Then data.Value = 1

            ' The context supplies ImpVentaA and an optional TotalImporteCadencia. Example: 120000
            ' minus 20000, divided by 4 effects, gives ImporteA 25000.
            If data.Context.ContainsKey("ImpVentaA") AndAlso data.Context("ImpVentaA") > 0 Then
                Dim TotalImporteCadencia As Double = 0.0
                If data.Context.ContainsKey("TotalImporteCadencia") Then
                    TotalImporteCadencia = data.Context("TotalImporteCadencia")
                End If

                data.Current("ImporteA") = Math.Abs(data.Context("ImpVentaA") - TotalImporteCadencia) / data.Value
            Else
                ' Without a positive sale amount in the context, each effect is 0.
                data.Current("ImporteA") = 0
            End If
        Else
            ApplicationService.GenerateError("Campo no numérico.")
        End If
    End Sub

End Class
