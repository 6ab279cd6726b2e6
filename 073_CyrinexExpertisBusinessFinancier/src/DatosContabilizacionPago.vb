' Holds the data for posting payments. DataSimulacionContableInfoPago carries the simulation
' options and fixes the posting type to treasury in its constructor. DataPrcContabilizacionPago is
' built from it: the base fields pass through the base constructor, and the payment-specific
' fields are copied one by one.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Clase que contiene los datos necesarios para realizar la contabilización de un pago
''' </summary>
<Serializable()>
Public Class DataPrcContabilizacionPago
    Inherits DataPrcContabilizacion

    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so code can read Length before any IDs are
    ''' assigned.
    ''' </summary>
    Public IDPagos() As Integer = {}
    Public ConciliacionAutomatica As Boolean
    Public FechaValor As Date?
    Public AgruparBanco As Boolean
    Public ImporteBanco As Double
    Public Comision As Double
    Public IDBancoPropio As String
    ''' <summary>
    ''' The constructor does not set this field, so it stays 0 until assigned elsewhere.
    ''' </summary>
    Public ImporteTotal As Double
    Public GenerarDiferenciaCambio As Boolean

    Public Sub New(ByVal data As DataSimulacionContableInfoPago)
        MyBase.New(CType(data, DataSimulacionContableInfo))
        AgruparBanco = data.AgruparPorBanco
        Comision = data.Comision
        IDBancoPropio = data.IDBancoPropio
        ImporteBanco = data.ImporteBanco
        FechaValor = data.FechaValor
        ' Arrays are reference types, so both objects now share the same ID array and changes
        ' through one are seen by the other.
        IDPagos = data.IDPagos

        ' NuevaSituacionPago and RemesaGenerada from the source are not carried over by this
        ' constructor.
        ConciliacionAutomatica = data.ConciliacionAutomatica
        GenerarDiferenciaCambio = data.GenerarDiferenciaCambio

    End Sub

End Class

<Serializable()>
Public Class DataSimulacionContableInfoPago
    Inherits DataSimulacionContableInfo

    Public IDPagos() As Integer = {}
    Public ConciliacionAutomatica As Boolean
    Public NuevaSituacionPago As enumPagoSituacion
    Public ImporteBanco As Double
    Public Comision As Double
    Public GenerarDiferenciaCambio As Boolean
    Public RemesaGenerada As Boolean

    Public Sub New()
        MyBase.New(enumTipoContabilizacion.contaTipoApunteTesoreria)
    End Sub
End Class
