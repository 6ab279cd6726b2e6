' Extends the base journal-entry header with fields used when posting cheques: a flag for grouping
' by bank, a total amount and the bank's ledger account. The constructor passes fiscal year, entry
' date and entry type to the base and stores only the grouping flag.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Xml.Serialization

#End Region

''' -----------------------------------------------------------------------------
''' Project	 : Business.Financiero
''' Module	 : AsientoCabTalon
''' -----------------------------------------------------------------------------
''' <summary>
''' Estas clase especializa las caracteristicas de AsientoCab 
''' </summary>
''' -----------------------------------------------------------------------------
Public Class AsientoCabTalon
    Inherits AsientoCab

#Region "Variables públicas"

    Public AgruparPorBanco As Boolean
    Public ImporteTotal As Double
    Public IDCContableBanco As String

#End Region

#Region "Constructores"

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal AgruparPorBanco As Boolean)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)

        Me.AgruparPorBanco = AgruparPorBanco
    End Sub

#End Region

End Class
