' Business entity over tbCfgArticuloCaractDiscreta that reacts to edits of IDValor, Precio and
' Porcentaje. Each rule first writes the incoming value into the current row. Clearing IDValor
' also clears DescValor. A non-empty Precio or Porcentaje must be numeric and is then passed to
' General.CalculaPrecioPorcentaje with the row and context.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business

Public Class CfgArticuloCaractDiscreta
    Inherits BusinessHelper

  Private Const cnEntidad As String = "tbCfgArticuloCaractDiscreta"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub


    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim oBrl As New BusinessRules

        oBrl.Add("IDValor", AddressOf CambioIDValor)
        oBrl.Add("Precio", AddressOf CambioPrecioPorcentaje)
        oBrl.Add("Porcentaje", AddressOf CambioPrecioPorcentaje)

        Return oBrl
    End Function
    <Task()> Public Shared Sub CambioIDValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value
        ' With IDValor cleared there is no value left to describe, so DescValor is emptied to
        ' match. A filled IDValor leaves DescValor untouched here.
        If Length(data.Current(data.ColumnName)) = 0 Then data.Current("DescValor") = DBNull.Value

    End Sub
    <Task()> Public Shared Sub CambioPrecioPorcentaje(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            If Not IsNumeric(data.Current(data.ColumnName)) Then ApplicationService.GenerateError("Campo no numérico.")

            General.CalculaPrecioPorcentaje(data.ColumnName, data.Current, data.Context)
        End If
    End Sub
End Class
