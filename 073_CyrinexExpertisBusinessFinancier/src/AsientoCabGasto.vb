' Extends the base journal entry header with a bank-grouping flag set by the constructor;
' IDCContableBanco and ImporteTotal are not set here.
Option Compare Text
#If Not PocketPC Then
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class AsientoCabGasto
    Inherits AsientoCab

    Public AgruparPorBanco As Boolean
    Public IDCContableBanco As String
    Public ImporteTotal As Double

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As DateTime, ByVal IDTipoApunte As BusinessEnum.enumDiarioTipoApunte, ByVal AgruparPorBanco As Boolean)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        Me.AgruparPorBanco = AgruparPorBanco
    End Sub

End Class
#End If
