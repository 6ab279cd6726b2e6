' Carries the input for posting cheque payments, holding the payment IDs, the AgruparBanco and
' IDBancoPropio settings copied from the simulation data, and a total amount.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Imports System.Xml.Serialization

''' -----------------------------------------------------------------------------
''' Project	 : Cyrinex.Expertis.Business.Financiero
''' Module	 : DataPrcContabilizacionTalon
''' -----------------------------------------------------------------------------
''' <summary>
''' Datos necesarios para contabilizar los pagos mediante talones
''' </summary>
''' -----------------------------------------------------------------------------
<Serializable()> _
Public Class DataPrcContabilizacionTalon
    Inherits DataPrcContabilizacion

#Region " Variables constructoras "

    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so its length can be read before any payments
    ''' are assigned.
    ''' </summary>
    Public IDPagos() As Integer = {}
    Public AgruparBanco As Boolean
    Public IDBancoPropio As String
    Public ImporteTotal As Double

#End Region

#Region "Constructores"

    ''' <summary>
    ''' The base constructor runs first with the same data; IDPagos and ImporteTotal keep their
    ''' defaults and must be set afterwards.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfo)
        MyBase.New(data)
        AgruparBanco = data.AgruparPorBanco
        IDBancoPropio = data.IDBancoPropio
    End Sub

#End Region

End Class
