' Serializable posting parameters for expenses: after the base copy, the constructor copies bank
' grouping and the own bank from the simulation info, while ImporteTotal is not set here.
Option Compare Text
#If Not PocketPC Then
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class DataPrcContabilizacionGasto
    Inherits DataPrcContabilizacion

    Public AgruparBanco As Boolean
    Public IDBancoPropio As String
    Public ImporteTotal As Double

    Public Sub New(ByVal data As DataSimulacionContableInfo)
        MyBase.New(data)

        Me.AgruparBanco = data.AgruparPorBanco
        Me.IDBancoPropio = data.IDBancoPropio
    End Sub

End Class
#End If
